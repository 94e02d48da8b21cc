' Shared helpers that run SQL through the single ODBC connection class_ConexionODBC.CONN and copy
' the results into the global fields of inicioCentral, into WinForms combo boxes, or into return
' values. The RecuperoConf_ routines load one configuration row each, and they depend on order:
' RecuperoConf_Sistema supplies sys_cant_dec to PorcentajeCalculo and sys_control_caja to
' RecuperoConf_Caja, and RecuperoConf_LOCAL supplies the sys_negocio value that RecuperoConf_Caja
' filters on. Lookups open a reader, read at most the first row, and close the reader before
' returning, so the next command can run on the shared connection. Overloads that take an
' OdbcTransaction attach it to the command so they can run while a caller's transaction on CONN is
' open. Values go to the server through Parametro, which builds positional ODBC parameters, so the
' order of Parameters.Add calls must follow the order of the ? marks.
Imports Microsoft.Data.Odbc

Module LIBRERIAS
    ''' <summary>
    ''' Applies a percentage as a surcharge or a discount. For example, 200 with 10 and "Incremento"
    ''' gives 20 + 200 = 220, and 200 with 10 and any other operation text gives 200 - 20 = 180.
    ''' </summary>
    Public Function PorcentajeCalculo(ByVal unMonto As Double, ByVal unPorc As Double, ByVal unaOperacion As String) As Double
        'esta funcion calcula el porcentaje de un monto 
        ' el resultado se redondea a la cant de dec definido por el sistema
        Dim res As Double
        ' A zero percentage skips both formulas, but the amount is still rounded at the end, so
        ' 12.3456 with 0 and 2 system decimals comes back as 12.35.
        If unPorc = 0 Then
            res = unMonto
        ElseIf unaOperacion = "Incremento" Then
            res = ((unMonto * unPorc) / 100) + unMonto
        Else
            ' Only the exact text "Incremento" takes the surcharge branch, so a misspelled
            ' operation quietly becomes a discount.
            res = unMonto - ((unMonto * unPorc) / 100)
        End If

        ' Math.Round uses the decimal count loaded by RecuperoConf_Sistema and rounds midpoints to
        ' even, so 0.125 at 2 decimals gives 0.12. A decimal count outside 0 to 15 makes
        ' Math.Round throw.
        Return Math.Round(res, inicioCentral.sys_cant_dec)
    End Function
    Public Sub RecuperoConf_AFIP()
        ' Resume Next skips any statement that fails, such as a missing column, so that field
        ' keeps its earlier value and the caller never sees an exception.
        On Error Resume Next
        Dim sql As String
        ' Only the first row of the configuration table is read. Extra rows are ignored.
        sql = "SELECT * from conf_afip  limit 1 "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        ' When the table is empty, the four endpoint and certificate fields keep whatever values
        ' they held before the call.
        If reg.Read Then
            inicioCentral.vWSDL_WSAA = reg.Item("afip_wsaa")
            inicioCentral.vWSDL_WSFE = reg.Item("afip_wsfe")
            inicioCentral.vWSDL_CERT_PFX = reg.Item("afip_wspfd")
            inicioCentral.vWSDL_CERT_PAS = reg.Item("afip_wspas")
        End If
        ' The reader is closed before the routine returns, so the shared connection is free for
        ' the next command.
        reg.Close()
    End Sub
    ''' <summary>
    ''' Loads the company data row into the com_ fields of inicioCentral.
    ''' </summary>
    Public Sub RecuperoConf_Comercial()
        Dim sql As String
        sql = "SELECT * from conf_com limit 1"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            ' Columns 1 to 8 are read by position, so this depends on the column order of
            ' conf_com, and column 0 is skipped. A NULL in any of these columns makes GetString
            ' throw.
            inicioCentral.com_nombre = reg.GetString(1)
            inicioCentral.com_direccion = reg.GetString(2)
            inicioCentral.com_telefono = reg.GetString(3)
            inicioCentral.com_cuit = reg.GetString(4)
            inicioCentral.com_host = reg.GetString(5)
            inicioCentral.com_host_usu = reg.GetString(6)
            inicioCentral.com_host_pas = reg.GetString(7)
            inicioCentral.com_sincroniza = reg.GetString(8)
            ' The later columns are read by name through Convert.ToString, which turns a NULL into
            ' an empty string instead of throwing.
            inicioCentral.com_empcodigo = Convert.ToString(reg.Item("com_emp_cod"))
            inicioCentral.com_host_db = Convert.ToString(reg.Item("com_host_db"))
            inicioCentral.com_IB = Convert.ToString(reg.Item("com_ib"))
            inicioCentral.com_INIACT = Convert.ToString(reg.Item("com_iniact"))
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Loads the barcode label layout settings. Margins and font size are kept as text, and the
    ''' code that uses them converts them.
    ''' </summary>
    Public Sub RecuperoConf_CodigoBarras()
        Dim sql As String
        sql = "SELECT * from conf_codebar  limit 1 "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            inicioCentral.cod_alta_vis = Convert.ToString(reg.Item("cod_visua_alta_venta"))
            inicioCentral.cod_tamanio_font = Convert.ToString(reg.Item("cod_tamanio_font_alta"))
            inicioCentral.cod_margen_sup = Convert.ToString(reg.Item("cod_margen_sup"))
            inicioCentral.cod_margen_izq = Convert.ToString(reg.Item("cod_margen_izq"))
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Loads the remote database connection settings. If there is no row, the BD_ fields keep their
    ''' previous values.
    ''' </summary>
    Public Sub RecuperoConf_REMOTA()
        Dim sql As String
        sql = "SELECT * from conf_remoto limit 1"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            inicioCentral.BD_tipo = Convert.ToString(reg.Item("conf_tipo"))
            inicioCentral.BD_host = Convert.ToString(reg.Item("conf_host"))
            inicioCentral.BD_host_db = Convert.ToString(reg.Item("conf_bd"))
            inicioCentral.BD_host_pas = Convert.ToString(reg.Item("conf_pass"))
            inicioCentral.BD_host_usu = Convert.ToString(reg.Item("conf_user"))
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Loads the general system options. It must run before PorcentajeCalculo and
    ''' RecuperoConf_Caja, which read the fields it sets.
    ''' </summary>
    Public Sub RecuperoConf_Sistema()
        Dim sql As String
        sql = "SELECT * from conf_sistema  limit 1 "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            ' sys_cant_dec is the decimal count that PorcentajeCalculo passes to Math.Round.
            inicioCentral.sys_cant_dec = Convert.ToString(reg.Item("sys_cant_decimales"))
            inicioCentral.sys_cant_dias = Convert.ToString(reg.Item("sys_cant_dias"))
            ' sys_control_caja decides whether RecuperoConf_Caja looks for an open cash box in
            ' this business only ("NEGOCIO") or in any business.
            inicioCentral.sys_control_caja = Convert.ToString(reg.Item("sys_control_caja"))
            ' These three Replace calls rewrite the printer paths already held in inicioCentral,
            ' which RecuperoConf_LOCAL sets. No printer column is read from this row.
            inicioCentral.sys_imp_factA = Replace(inicioCentral.sys_imp_factA, "/", "\")
            inicioCentral.sys_imp_factB = Replace(inicioCentral.sys_imp_factB, "/", "\")
            inicioCentral.sys_imp_Remito = Replace(inicioCentral.sys_imp_Remito, "/", "\")
            ' Convert.ToInt16 throws on a NULL column and on a value outside -32768 to 32767.
            inicioCentral.sys_can_fa = Convert.ToInt16(reg.Item("sys_cantidad_factura_a"))
            inicioCentral.sys_can_fb = Convert.ToInt16(reg.Item("sys_cantidad_factura_b"))
            inicioCentral.sys_can_rem = Convert.ToInt16(reg.Item("sys_cantidad_remito"))
            inicioCentral.sys_val_cuit = Convert.ToString(reg.Item("sys_valida_cuit_cliente"))
            inicioCentral.sys_talles = Convert.ToString(reg.Item("sys_talles"))
            inicioCentral.vcompra_prov_pre = Convert.ToString(reg.Item("compra_prov_pre"))
            inicioCentral.sys_transp = Convert.ToString(reg.Item("sys_transp"))
            inicioCentral.sys_remimg = Convert.ToString(reg.Item("sys_remimg"))
            ' The item limits per invoice type are stored as text here.
            inicioCentral.sys_can_item_fa = Convert.ToString(reg.Item("sys_can_item_fa"))
            inicioCentral.sys_can_item_fb = Convert.ToString(reg.Item("sys_can_item_fb"))
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Loads the settings of this workstation, matching the conf_local row whose host equals the
    ''' logged-in host name.
    ''' </summary>
    Public Sub RecuperoConf_LOCAL()
        Dim sql As String
        sql = "SELECT * from conf_local  WHERE host= ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        ' The host name fills the single ? in the WHERE clause.
        cmd.Parameters.Add(Parametro(vclass_login.HostUsuario))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            inicioCentral.sys_imp_factA = Convert.ToString(reg.Item("sys_impresora_factura_a"))
            inicioCentral.sys_imp_factB = Convert.ToString(reg.Item("sys_impresora_factura_b"))
            inicioCentral.sys_imp_Remito = Convert.ToString(reg.Item("sys_impresora_remito"))
            ' Forward slashes are turned into backslashes so a stored path such as //srv/imp
            ' becomes the Windows share form \\srv\imp.
            inicioCentral.sys_imp_factA = Replace(inicioCentral.sys_imp_factA, "/", "\")
            inicioCentral.sys_imp_factB = Replace(inicioCentral.sys_imp_factB, "/", "\")
            inicioCentral.sys_imp_Remito = Replace(inicioCentral.sys_imp_Remito, "/", "\")
            inicioCentral.sys_imp_fis = Convert.ToString(reg.Item("sys_impresora_fiscal"))
            ' The fiscal printer port must fit in an Int16, and a NULL here throws.
            inicioCentral.sys_imp_port = Convert.ToInt16(reg.Item("sys_impresora_fiscal_port"))
            inicioCentral.sys_negocio = Convert.ToString(reg.Item("negocio"))
            inicioCentral.sys_FormaFactura = Convert.ToString(reg.Item("form_factura"))
            inicioCentral.vWSDL_PTO_VTA = Convert.ToString(reg.Item("pto_venta"))
        Else
            ' When the host has no row, defaults are used. "Impresora por defecto" and "SIN
            ' IMPRESORA FISCAL" are the first entries of LlenoCombo_IMPRESORAS and
            ' LlenoCombo_IMPRESORAS_FISCALES, so those combos can show them. sys_FormaFactura and
            ' vWSDL_PTO_VTA are not reset and keep their earlier values.
            inicioCentral.sys_imp_factA = "Impresora por defecto"
            inicioCentral.sys_imp_factB = "Impresora por defecto"
            inicioCentral.sys_imp_Remito = "Impresora por defecto"
            inicioCentral.sys_imp_fis = "SIN IMPRESORA FISCAL"
            ' The text "1" is converted implicitly to the numeric port field.
            inicioCentral.sys_imp_port = "1"
            inicioCentral.sys_negocio = "Sin Especificar"
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Loads the security flags into the seg_ fields as text. If there is no row, the old values
    ''' stay.
    ''' </summary>
    Public Sub RecuperoConf_Seguridad()
        Dim sql As String
        sql = "SELECT * from conf_seguridad  limit 1 "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            inicioCentral.seg_gen_ven = Convert.ToString(reg.Item("seg_gen_ven"))
            inicioCentral.seg_gen_enc = Convert.ToString(reg.Item("seg_gen_enc"))
            inicioCentral.seg_mas_ven = Convert.ToString(reg.Item("seg_mas_ven"))
            inicioCentral.seg_mas_enc = Convert.ToString(reg.Item("seg_mas_enc"))
            inicioCentral.seg_imp_ven = Convert.ToString(reg.Item("seg_imp_ven"))
            inicioCentral.seg_imp_enc = Convert.ToString(reg.Item("seg_imp_enc"))
            inicioCentral.seg_det_ven = Convert.ToString(reg.Item("seg_det_ven"))
            inicioCentral.seg_det_enc = Convert.ToString(reg.Item("seg_det_enc"))
            inicioCentral.seg_det_adm = Convert.ToString(reg.Item("seg_det_adm"))
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Loads the sales defaults. The Boolean columns go through Convert.ToBoolean, which throws on
    ''' NULL and accepts numbers (nonzero means True) or the texts True and False.
    ''' </summary>
    Public Sub RecuperoConf_Ventas()
        Dim sql As String
        sql = "SELECT * from conf_ventas  limit 1 "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            inicioCentral.ven_tipo = Convert.ToString(reg.Item("ven_tipo"))
            inicioCentral.ven_entrega = Convert.ToString(reg.Item("ven_entrega"))
            inicioCentral.ven_imp_ped = Convert.ToBoolean(reg.Item("ven_imp_ped"))
            inicioCentral.ven_imp_pre = Convert.ToBoolean(reg.Item("ven_imp_pre"))
            inicioCentral.ven_imp_fac = Convert.ToBoolean(reg.Item("ven_imp_fac"))
            inicioCentral.ven_conserva_lista = Convert.ToBoolean(reg.Item("ven_conserva_listas"))
            inicioCentral.ven_lista1 = Convert.ToString(reg.Item("ven_lista1"))
            inicioCentral.ven_lista2 = Convert.ToString(reg.Item("ven_lista2"))
            inicioCentral.ven_lista3 = Convert.ToString(reg.Item("ven_lista3"))
            inicioCentral.ven_act_pre = Convert.ToBoolean(reg.Item("ven_act_pre"))
            inicioCentral.ven_est_def = Convert.ToString(reg.Item("ven_est_def"))
            inicioCentral.ven_est_dev = Convert.ToString(reg.Item("ven_est_dev"))
            inicioCentral.ven_dias_cad = Convert.ToString(reg.Item("ven_dias_cad"))
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Loads the label and ticket settings by column position 1 to 3, so a change in the column
    ''' order of config_tickets changes which field gets which value.
    ''' </summary>
    Public Sub RecuperoConf_Etiquetas()
        Dim sql As String
        sql = "SELECT * from config_tickets limit 1"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            inicioCentral.ctic_imp_eti = reg.GetString(1)
            inicioCentral.ctic_enc_rem = reg.GetString(2)
            inicioCentral.ctic_def = reg.GetString(3)
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Sets caja_estado to ABIERTA or CERRADA depending on whether any open cash box row exists.
    ''' </summary>
    Public Sub RecuperoConf_Caja()
        Dim sql As String
        Dim filtro As String = ""
        If inicioCentral.sys_control_caja = "NEGOCIO" Then
            ' The filter is only used when system control works per business. It then depends on
            ' sys_negocio from RecuperoConf_LOCAL.
            filtro = " AND negocio= ?  "
        Else
            filtro = ""
        End If
        sql = "SELECT * from caja WHERE caja_estado='ABIERTA'  " & filtro
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        ' The parameter is added only when the filter adds a ? mark, because ODBC needs exactly
        ' one value per marker.
        If filtro <> "" Then cmd.Parameters.Add(Parametro(inicioCentral.sys_negocio))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        ' One matching row is enough. The number of open boxes does not matter.
        If reg.Read Then
            inicioCentral.caja_estado = "ABIERTA"
        Else
            inicioCentral.caja_estado = "CERRADA"
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Returns the id of an open cash box, or 0 when none is open.
    ''' </summary>
    Public Function Recupero_CajaID_Abierta() As Double
        Dim sql As String
        Dim ID As Double
        ' This query has no business filter and no ORDER BY, so with several open boxes it returns
        ' whichever row the server sends first.
        sql = "SELECT caja_id from caja WHERE caja_estado='ABIERTA'  "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            ' The id comes back as text and is converted implicitly to Double, so "15" becomes 15.
            ID = reg.GetString(0)
        Else
            ID = 0
        End If
        reg.Close()
        Return ID
    End Function
    ''' <summary>
    ''' Returns the auto-increment id created by the last INSERT on CONN.
    ''' </summary>
    Public Function LastInsertID() As Double
        Dim res As Double
        Dim reg As OdbcDataReader
        Dim sql As String
        ' The server's last_insert_id() is tracked per connection, so the INSERT must have run on
        ' CONN with no other insert in between.
        sql = "SELECT last_insert_id() "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            ' If no row comes back, res stays 0.
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Counts the server sessions currently attached to the database schema named in the query.
    ''' </summary>
    Public Function Cantidad_Conexiones_Abiertas() As Double
        Dim res As Double
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT count(ID) FROM INFORMATION_SCHEMA.PROCESSLIST where db='sccprofesional' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            ' COUNT always returns one row, so the Else branch only guards against an empty
            ' result.
            res = reg.GetString(0)
        Else
            res = 0
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Same as LastInsertID, but for a caller inside a transaction. A command on a connection with
    ''' a pending transaction must carry that transaction or ODBC refuses to run it.
    ''' </summary>
    Public Function LastInsertID(ByVal tran As OdbcTransaction) As Double
        Dim res As Double
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT last_insert_id() "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    Sub LlenoCombo_TipoSucesos(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintos 
        'tipos de sucesos que existen
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT distinct log_tipo FROM logs "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("TODOS")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()

    End Sub
    ''' <summary>
    ''' Fills the combo with the VAT type descriptions. There is no placeholder item.
    ''' </summary>
    Sub LlenoCombo_IVA(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintos 
        'tipos de ivas
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM iva_tipo "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()

        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        ' With an empty iva_tipo table there is no item 0, so this line throws and the reader is
        ' left open.
        unCombo.SelectedIndex = 0
        reg.Close()

    End Sub
    ''' <summary>
    ''' Fills the combo with the localities in alphabetical order and selects the first one. An
    ''' empty table throws here just as in LlenoCombo_IVA.
    ''' </summary>
    Sub LlenoCombo_LOCALIDADES(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintas localidades
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM localidades order by descrip "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0

        reg.Close()

    End Sub
    ''' <summary>
    ''' Fills the combo with rubro descriptions in alphabetical order and leaves nothing selected.
    ''' </summary>
    Sub LlenoCombo_RUBROS(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con las distintas rubros
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip,id FROM rubros order by descrip "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.ValueMember = reg.GetString(1)
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()

    End Sub
    ''' <summary>
    ''' Fills the combo with the subrubros of one rubro. The id is put into the SQL text as a quoted
    ''' literal.
    ''' </summary>
    Sub LlenoCombo_SUBRUBROS(ByRef unCombo As ComboBox, ByVal vrub_id As Integer)
        'Esta funcion llena un combo con los subrubros de un rubro
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip,id FROM subrubros where rubro_id= '" & vrub_id & "' order by descrip "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        ' "SIN ESPECIFICAR" takes index 0, so the query rows start at index 1 of the combo.
        unCombo.Items.Add("SIN ESPECIFICAR")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()

    End Sub
    ''' <summary>
    ''' Same pattern one level down: it lists the third-level categories of a subrubro, after a "SIN
    ''' ESPECIFICAR" entry.
    ''' </summary>
    Sub LlenoCombo_SUBRUBROS3(ByRef unCombo As ComboBox, ByVal vrub2_id As Integer)
        'Esta funcion llena un combo con los subrubros3 de un subrubro
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip,id FROM subrubros3 where subrubro_id= '" & vrub2_id & "' order by descrip "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("SIN ESPECIFICAR")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()

    End Sub
    ''' <summary>
    ''' Variant for search forms. "Seleccione" stays at index 0 so the form can tell when no rubro
    ''' was picked, and nothing is selected here.
    ''' </summary>
    Sub LlenoCombo_RUBROS_selec(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con las distintas
        'rubros para busquedas avanzadas
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM rubros order by descrip "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("Seleccione")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()

    End Sub
    ''' <summary>
    ''' Fills the combo with sizes in table order, with no placeholder and no selection.
    ''' </summary>
    Sub LlenoCombo_TALLES(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintos talles 
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM talles "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()

    End Sub
    ''' <summary>
    ''' Fills the combo with colors in table order, with no placeholder and no selection.
    ''' </summary>
    Sub LlenoCombo_COLORES(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintos 
        'COLORES
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM colores "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()

    End Sub
    ''' <summary>
    ''' Fills the combo with brands in table order, with no placeholder.
    ''' </summary>
    Sub LlenoCombo_MARCAS(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintas marcas
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM marcas "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()

    End Sub
    ''' <summary>
    ''' Search variant of the brand list, with "Seleccione" first.
    ''' </summary>
    Sub LlenoCombo_MARCAS_selec(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintas marcas
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM marcas "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("Seleccione")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()

    End Sub
    ''' <summary>
    ''' Fills the combo with enabled suppliers sorted by company name.
    ''' </summary>
    Sub LlenoCombo_PROVEEDORES(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los proveedores habilitados
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT prov_razsoc FROM proveedores WHERE prov_habilitado='SI' order by prov_razsoc"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()
        ' Setting Text after the fill picks the list item with that exact text when there is one,
        ' which here is the supplier row named "Sin Especificar".
        unCombo.Text = "Sin Especificar"
    End Sub
    Sub LlenoCombo_PROVEEDORES_SELECCIONE(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los proveedores habilitados
        Dim reg As OdbcDataReader
        Dim sql As String
        ' The "Sin Especificar" supplier is left out because "Seleccione" already holds the
        ' no-choice position.
        sql = "SELECT prov_razsoc FROM proveedores WHERE prov_habilitado='SI' and prov_razsoc <> 'Sin Especificar' order by prov_razsoc"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("Seleccione")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()
        unCombo.Text = "Seleccione"
    End Sub
    ''' <summary>
    ''' Lists the enabled clients with a leading "Seleccione" and shows that text.
    ''' </summary>
    Sub LlenoCombo_CLIENTES_SELECCIONE(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los clientes habilitados
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT clie_nombres FROM clientes WHERE clie_habilitado='SI' order by clie_nombres"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("Seleccione")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()
        unCombo.Text = "Seleccione"
    End Sub
    Sub LlenoCombo_CLIENTES(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los clientes habilitados
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT clie_nombres FROM clientes WHERE clie_habilitado='SI' order by clie_nombres"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("Todos")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        reg.Close()
        unCombo.Text = "Todos"
    End Sub
    ''' <summary>
    ''' Each Recupero_*_ID lookup below returns the id of the first row whose description matches
    ''' exactly, or 0 (the Integer default) when nothing matches.
    ''' </summary>
    Function Recupero_IVA_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de iva segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from iva_tipo WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            ' The id is read as text and converted implicitly to Integer. A non-numeric value
            ' raises InvalidCastException.
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    Function Recupero_RUBRO_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de rubro segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from rubros WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' This matches on the description only, so two subrubros with the same text under different
    ''' rubros give the first one the server returns.
    ''' </summary>
    Function Recupero_SUBRUBRO_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de subrubro segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from subrubros WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    Function Recupero_SUBRUBRO3_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de subrubro3 segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from subrubros3 WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Transaction overload. It lets an import or save read a rubro id inside the caller's open
    ''' transaction, including rubros it inserted itself.
    ''' </summary>
    Function Recupero_RUBRO_ID(ByVal unaDescrip As String, ByVal tran As OdbcTransaction) As Integer
        'recupera el id de rubro segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from rubros WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    Function Recupero_MARCA_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de marca segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from marcas WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    Function Recupero_COLOR_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de colores segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from colores WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    Function Recupero_TALLE_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de talle segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from talles WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Transaction overload of Recupero_MARCA_ID. It also sees brands added through AgregoMarca in
    ''' the same transaction.
    ''' </summary>
    Function Recupero_MARCA_ID(ByVal unaDescrip As String, ByVal tran As OdbcTransaction) As Integer
        'recupera el id de marcas segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from marcas WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Transaction overload of the locality lookup, for use after AgregoLocalidad within the same
    ''' transaction.
    ''' </summary>
    Function Recupero_LOCALIDAD_ID(ByVal unaDescrip As String, ByVal tran As OdbcTransaction) As Integer
        'recupera el id de localidd segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from localidades WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the primary supplier of a product.
    ''' </summary>
    Function Recupero_PROVEEDOR_ID_PRODUCTO(ByVal unProdID As String, ByVal tran As OdbcTransaction) As Integer
        'recupera el id de proveedor segun el producto
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT prov_id from productos WHERE prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProdID))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        Else
            ' An unknown product yields supplier 1, the same id that the product import assigns to
            ' every product it inserts.
            res = 1
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Looks up a supplier id by exact company name inside the caller's transaction. It returns 0
    ''' when there is no match.
    ''' </summary>
    Function Recupero_PROVEEDOR_ID(ByVal unaDescrip As String, ByVal tran As OdbcTransaction) As Integer
        'recupera el id de proveedores segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT prov_id from proveedores WHERE prov_razsoc = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Same supplier lookup without a transaction, for use when CONN has no pending transaction.
    ''' </summary>
    Function Recupero_PROVEEDOR_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de proveedores segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT prov_id from proveedores WHERE prov_razsoc = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    Function Recupero_LOCALIDAD_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de localidd segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from localidades WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' The client name is not unique in the query, so two clients with the same name resolve to the
    ''' first row returned.
    ''' </summary>
    Function Recupero_CLIENTE_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de cliente segun el nombre
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT clie_id from clientes WHERE clie_nombres = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Reverse lookup that returns an empty string for an unknown id. The id is put into the SQL
    ''' text as a quoted literal.
    ''' </summary>
    Function Recupero_CLIENTE_DESC(ByVal unClieID As Integer) As String
        'recupera el nombre del cliente segun el id
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT clie_nombres from clientes WHERE clie_id ='" & unClieID & "' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim res As String = ""
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns True when at least one row of the table has the value in the column. Table and
    ''' column names are joined into the SQL text because ODBC markers can only carry values, so
    ''' callers must pass known identifiers.
    ''' </summary>
    Function Existe_DatoEnCombo(ByVal unDato As String, ByVal unaTabla As String, ByVal unCampo As String) As Boolean
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT " & unCampo & " from " & unaTabla & " WHERE " & unCampo & " = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unDato))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = True
        Else
            res = False
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Same check as Existe_DatoEnCombo, under a second name.
    ''' </summary>
    Function Existe_DatoEnTabla(ByVal unDato As String, ByVal unaTabla As String, ByVal unCampo As String) As Boolean
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT " & unCampo & " from " & unaTabla & " WHERE " & unCampo & " = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unDato))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = True
        Else
            res = False
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Transaction overload, so the check also sees rows inserted earlier in the caller's
    ''' transaction.
    ''' </summary>
    Function Existe_DatoEnTabla(ByVal unDato As String, ByVal unaTabla As String, ByVal unCampo As String, ByVal tran As OdbcTransaction) As Boolean
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT " & unCampo & " from " & unaTabla & " WHERE " & unCampo & " = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unDato))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = True
        Else
            res = False
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Lists profile names from the second column of SELECT *, so it depends on the column order of
    ''' perfiles. An empty table throws at the selection.
    ''' </summary>
    Sub LlenoCombo_Perfiles(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintos
        'perfiles
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT * FROM perfiles "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(1))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()
    End Sub
    ''' <summary>
    ''' Returns the profile id for a description, or 0 when there is no match.
    ''' </summary>
    Function Recupero_PERFIL_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de perfl segun la desc
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from perfiles WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the profile description for an id, or an empty string when the id does not exist.
    ''' </summary>
    Function Recupero_PERFIL_DESC(ByVal unID As Integer) As String
        'recupera la desc segun el ID
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As String
        sql = "SELECT descrip from perfiles WHERE id ='" & unID & "' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        Else
            res = ""
        End If
        reg.Close()
        Return res
    End Function
   
    ''' <summary>
    ''' Proposes the next order number as the current maximum plus one. The number is not reserved
    ''' in the table.
    ''' </summary>
    Function NumeroPedido_Proveedor_Siguiente() As Double
        'funcion q resuelve el siguiente numero
        Dim res As Double
        Dim sql As String
        sql = "SELECT max(ped_id) as numPedido FROM pedidos   "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            ' MAX over an empty table returns one NULL row, which becomes number 1.
            If reg.IsDBNull(0) Then
                res = 1
            Else
                ' The text from Convert.ToString plus the Integer 1 is added as a number in VB, so
                ' a maximum of 41 gives 42.
                res = Convert.ToString(reg!numPedido) + 1
            End If
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Same max-plus-one scheme for purchase numbers. An empty compras table gives 1.
    ''' </summary>
    Function NumeroCompra_Proveedor_Siguiente() As Double
        'funcion q resuelve el siguiente numero
        Dim res As Double
        Dim sql As String
        sql = "SELECT max(compra_id) as numCompra FROM compras   "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            If reg.IsDBNull(0) Then
                res = 1
            Else
                res = Convert.ToString(reg!numCompra) + 1
            End If
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the supplier's day count, or 0 for an unknown supplier. A NULL value becomes "",
    ''' which cannot be converted to Integer and throws.
    ''' </summary>
    Function Cantidad_Dias_Proveedores(ByVal unProv As String) As Integer
        Dim res As Integer
        Dim sql As String
        sql = "SELECT prov_dias_cant  FROM proveedores where prov_razsoc = ?   "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProv))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = Convert.ToString(reg!prov_dias_cant)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Tells whether a supplier is the primary supplier of a product inside the caller's
    ''' transaction.
    ''' </summary>
    Function ProductoProveedor_Primario(ByVal unProv As Integer, ByVal unProd As String, ByVal tran As OdbcTransaction) As Boolean
        'retorna si el proveedor pasado es el primario o no el prod
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT prov_id FROM productos where  prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd))
        cmd.Transaction = tran
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        res = False
        If reg.Read Then
            ' The text id is compared as a number. A product with prov_id 7 gives True for
            ' supplier 7, and a product with prov_id 0 counts as having no primary, so it gives
            ' True for any supplier. A missing product stays False.
            If reg.GetString(0) = unProv Or reg.GetString(0) = 0 Then
                res = True
            End If
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the lowest price any supplier lists for the product.
    ''' </summary>
    Function MinimoCosto_ListaProveedores(ByVal unProd As String) As Double
        Dim res As Double
        Dim sql As String
        sql = "SELECT min(precio) as minimo from  proveedores_listas where prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        ' 99999999 is what comes back when no list row exists, because MIN then gives NULL. A
        ' caller that compares minimums will never choose a product with no prices over one that
        ' has them.
        res = 99999999
        If reg.Read Then
            If Not reg.IsDBNull(0) Then
                res = reg.GetDouble(0)
            End If
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the current stock of a product, or 0 when the product does not exist.
    ''' </summary>
    Function Stock_Producto(ByVal unProd_id As String) As Double
        Dim res As Double
        Dim sql As String
        sql = "SELECT prod_stock_act FROM productos where prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd_id))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Same stock read, but on the CONN_PROCESO connection, so the transaction passed in must
    ''' belong to that connection and not to CONN.
    ''' </summary>
    Function Stock_Producto_PROCESO(ByVal unProd_id As String, ByVal tran As OdbcTransaction) As Double
        Dim res As Double
        Dim sql As String
        sql = "SELECT prod_stock_act FROM productos where prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN_PROCESO)
        cmd.Parameters.Add(Parametro(unProd_id))
        cmd.Transaction = tran
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Stock read inside a transaction on CONN. ReestablecerSTOCK relies on it to see increments it
    ''' has already made in the same transaction.
    ''' </summary>
    Function Stock_Producto(ByVal unProd_id As String, ByVal tran As OdbcTransaction) As Double
        Dim res As Double
        Dim sql As String
        sql = "SELECT prod_stock_act FROM productos where prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd_id))
        cmd.Transaction = tran
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    Sub LlenoCombo_Formas_de_Pago_normal(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con las distintas
        'formas de pago
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM formas_pago order by descrip "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("Todos")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()
    End Sub
    ''' <summary>
    ''' Binds the payment methods in use to the combo, so SelectedValue gives the id and the text
    ''' shows the description.
    ''' </summary>
    Sub LlenoCombo_Formas_de_Pago(ByRef unCombo As ComboBox)
        Dim sql As String
        ' Sorting by predeterminada descending puts the default method first, and SelectedIndex 0
        ' then selects it. An empty result makes the selection throw.
        sql = "SELECT id,descrip FROM formas_pago where en_uso='SI' order by predeterminada desc,orden"
        ' The adapter gets a connection string instead of CONN, so it opens and closes its own
        ' connection. It therefore sees only committed rows, and it does not interfere with a
        ' reader that is open on CONN.
        Dim da_rub As New System.Data.Odbc.OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
        Dim dt_rub As New DataTable
        da_rub.Fill(dt_rub)
        unCombo.DisplayMember = "descrip"
        unCombo.ValueMember = "id"
        unCombo.DataSource = (dt_rub)
        unCombo.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Binds the detail rows of one payment method to the combo, with valor as the value.
    ''' </summary>
    Sub LlenoCombo_Formas_de_Pago_Detalle(ByRef unCombo As ComboBox, ByVal unaFpago_id As Integer)
        'Esta funcion llena un combo con el detalle de una forma de pago
        Dim sql As String
        sql = "SELECT valor,descrip FROM formas_pago_det where fpago_id= '" & unaFpago_id & "'"
        Dim da_rub As New System.Data.Odbc.OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
        Dim dt_rub As New DataTable
        da_rub.Fill(dt_rub)
        unCombo.DisplayMember = "descrip"
        unCombo.ValueMember = "valor"
        unCombo.DataSource = (dt_rub)
        ' With no detail rows, the combo is disabled instead of selecting an item that does not
        ' exist.
        If unCombo.Items.Count > 0 Then
            unCombo.Enabled = True
            unCombo.SelectedIndex = 0
        Else
            unCombo.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Fills the combo with the allowed copy counts, as text in ascending order, and selects the
    ''' smallest.
    ''' </summary>
    Sub LlenoCombo_CantidadCopiasToPrinter(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con laa cantidad de copis de printer
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT valor FROM cant_copias_to_printer order by valor "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()
    End Sub

    Sub LlenoCombo_Tipo_de_Venta(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los tipos de venta
        unCombo.Items.Clear()
        unCombo.Items.Add("Todos")
        unCombo.Items.Add("PEDIDO (X)")
        unCombo.Items.Add("PRESUPUESTO")
        unCombo.Items.Add("FACTURA A")
        unCombo.Items.Add("FACTURA B")
        unCombo.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fixed list for screens that exclude quotes. It includes ENTREGA (E), which the previous list
    ''' does not.
    ''' </summary>
    Sub LlenoCombo_Tipo_de_Venta_Sin_Presup(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los tipos de venta sin presupuesto
        unCombo.Items.Clear()
        unCombo.Items.Add("Todos")
        unCombo.Items.Add("ENTREGA (E)")
        unCombo.Items.Add("PEDIDO (X)")
        unCombo.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Lists the documents that can follow a sale. An A or B invoice offers its own credit note and
    ''' a delivery note, and any other type offers both invoice types and a delivery note.
    ''' </summary>
    Sub LlenoCombo_FACTURAS(ByRef unCombo As ComboBox, ByVal unTipo As String)
        'Esta funcion llena un combo con los comprobantes segun el tipo
        unCombo.Items.Clear()
        Select Case unTipo
            Case "FACTURA A"
                unCombo.Items.Add("FACTURA A")
                unCombo.Items.Add("NOTA CREDITO A")
                unCombo.Items.Add("REMITO")
            Case "FACTURA B"
                unCombo.Items.Add("FACTURA B")
                unCombo.Items.Add("NOTA CREDITO B")
                unCombo.Items.Add("REMITO")
            Case Else
                unCombo.Items.Add("FACTURA A")
                unCombo.Items.Add("FACTURA B")
                unCombo.Items.Add("REMITO")
        End Select
        Try
            unCombo.SelectedIndex = 0
        Catch
        End Try
    End Sub
    Sub LlenoCombo_Paginas(ByRef unCombo As ComboBox, ByVal canPag As Integer)
        'Esta funcion llena un combo con los numeros de pagina
        unCombo.Items.Clear()
        unCombo.Items.Add("Todo")
        For i = 0 To canPag - 1
            unCombo.Items.Add(i + 1)
        Next
        Try
            unCombo.SelectedIndex = 0
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' The three price lists, matching the prod_pre1 to prod_pre3 options of
    ''' Producto_PRECIO_SEGUN_LISTA. No item is selected.
    ''' </summary>
    Sub LlenoCombo_Listas_Precios(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con las listas de precios
        unCombo.Items.Clear()
        unCombo.Items.Add("Lista 1")
        unCombo.Items.Add("Lista 2")
        unCombo.Items.Add("Lista 3")
    End Sub
    ''' <summary>
    ''' Fixed VAT categories in a set order, with no selection.
    ''' </summary>
    Sub LlenoCombo_Categoria_IVA(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con las categorias de iva
        unCombo.Items.Clear()
        unCombo.Items.Add("Consumidor Final")
        unCombo.Items.Add("Exento")
        unCombo.Items.Add("Monotributo")
        unCombo.Items.Add("Resp. Inscripto")
        unCombo.Items.Add("Resp. No Inscripto")
    End Sub
    ''' <summary>
    ''' Installed printers from PrinterSettings.InstalledPrinters, placed between the "Impresora por
    ''' defecto" entry and an "IMPRESORA FISCAL" entry. The default entry matches the text
    ''' RecuperoConf_LOCAL uses when the host has no settings row.
    ''' </summary>
    Sub LlenoCombo_IMPRESORAS(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con las impresoras instaladas
        unCombo.Items.Clear()
        unCombo.Items.Add("Impresora por defecto")
        For Each impresora As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            unCombo.Items.Add(impresora.ToString)
        Next
        unCombo.Items.Add("IMPRESORA FISCAL")
        unCombo.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fixed fiscal printer models, with "SIN IMPRESORA FISCAL" first to match the default in
    ''' RecuperoConf_LOCAL. Nothing is selected.
    ''' </summary>
    Sub LlenoCombo_IMPRESORAS_FISCALES(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los modelos de impresoras fiscales
        unCombo.Items.Clear()
        unCombo.Items.Add("SIN IMPRESORA FISCAL")
        unCombo.Items.Add("MODELO_614")
        unCombo.Items.Add("MODELO_615")
        unCombo.Items.Add("MODELO_P320")
        unCombo.Items.Add("MODELO_715")
        unCombo.Items.Add("MODELO_P321")
        unCombo.Items.Add("MODELO_P322")
        unCombo.Items.Add("MODELO_P330_201")
        unCombo.Items.Add("MODELO_P330_202")
        unCombo.Items.Add("MODELO_P330_203")
        unCombo.Items.Add("MODELO_715_201")
        unCombo.Items.Add("MODELO_715")
        unCombo.Items.Add("MODELO_P330")
        unCombo.Items.Add("MODELO_715")
        unCombo.Items.Add("EPSON TMU220AF+")
    End Sub
    ''' <summary>
    ''' Returns the VAT contained in a price that already includes VAT.
    ''' </summary>
    Function CalculoIVA_Producto(ByVal unPrecio As Double, ByVal unIva As Double) As Double
        'calculamos el iva contenido
        Dim res As Double
        ' FormatNumber rounds the price to two decimals as text, and the text is converted back
        ' into the Double, so 121.004 becomes 121.
        unPrecio = FormatNumber(unPrecio, 2)
      
        ' The included tax is price * rate / (100 + rate). For 121 at 21%, that is 121 * 21 / 121
        ' = 21, and 121 - 21 = 100 is the net amount.
        res = ((unPrecio * unIva) / (100 + (unIva)))
        Return res
    End Function
    
    ''' <summary>
    ''' Returns the state of an order from view_pedidos, or an empty string when the order is not
    ''' there.
    ''' </summary>
    Function Estado_Pedido(ByVal unPed_id As Double) As String
        Dim res As String
        Dim sql As String
        Dim reg As OdbcDataReader
        sql = "SELECT ped_estado FROM view_pedidos where ped_id = '" & unPed_id & "' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        Else
            res = ""
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns True when the bulk code can be used for this product, and False when it clashes with
    ''' another product.
    ''' </summary>
    Function Existe_Codigo_Bulto(ByVal unCodigoBulto As String, ByVal unCodigo As String) As Boolean
        'busca por codigo de producto
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        ' An empty bulk code is always accepted, because products without one do not conflict.
        If unCodigoBulto = "" Then
            Existe_Codigo_Bulto = True
            Exit Function
        End If
        ' A clash is another product that has the same bulk code or whose own prod_id equals it.
        ' For example, code B9 on product A1 is refused if product B9 exists. The three values
        ' fill the markers in order: the code twice, then the product being edited.
        sql = "SELECT prod_cod_bulto from productos WHERE (prod_cod_bulto = ? or prod_id = ?) and prod_id <> ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unCodigoBulto))
        cmd.Parameters.Add(Parametro(unCodigoBulto))
        cmd.Parameters.Add(Parametro(unCodigo))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = False
        Else
            res = True
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the total DEUDA amount of a client's current account.
    ''' </summary>
    Function Cliente_Deuda(ByVal clie_id As Double) As Double
        Dim res As Double
        Dim sql As String
        ' SUM without GROUP BY always gives one row, and IFNULL makes it 0 when the client has no
        ' DEUDA rows.
        sql = "SELECT IFNULL(sum(monto),0) as total FROM cuenta_corriente where cliente_id = '" & clie_id & "' AND operacion = 'DEUDA' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetDouble(0)
        Else
            res = 0
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Same total for PAGO rows. Subtracting it from Cliente_Deuda is left to callers.
    ''' </summary>
    Function Cliente_Pago(ByVal clie_id As Double) As Double
        Dim res As Double
        Dim sql As String
        sql = "SELECT IFNULL(sum(monto),0) FROM cuenta_corriente where cliente_id = '" & clie_id & "' AND operacion = 'PAGO' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetDouble(0)
        Else
            res = 0
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Supplier counterpart of Cliente_Deuda. The result is returned by assigning it to the
    ''' function name.
    ''' </summary>
    Function Proveedor_Deuda(ByVal prov_id As Double) As Double
        Dim sql As String
        sql = "SELECT IFNULL(sum(monto),0) as total FROM cuenta_corriente_prov where prov_id = '" & prov_id & "' AND operacion = 'DEUDA' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            Proveedor_Deuda = reg.GetDouble(0)
        Else
            Proveedor_Deuda = 0
        End If
        reg.Close()
    End Function
    ''' <summary>
    ''' Supplier total of PAGO rows, returned through the function name like Proveedor_Deuda.
    ''' </summary>
    Function Proveedor_Pago(ByVal prov_id As Double) As Double
        Dim sql As String
        sql = "SELECT IFNULL(sum(monto),0) FROM cuenta_corriente_prov where prov_id = '" & prov_id & "' AND operacion = 'PAGO' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            Proveedor_Pago = reg.GetDouble(0)
        Else
            Proveedor_Pago = 0
        End If
        reg.Close()
    End Function
    Sub LlenoCombo_Vendedores(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los vendedores del sistema
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT usu_nombre FROM usuarios where usu_activo ='SI' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("Todos")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()
    End Sub
    Sub LlenoCombo_Vendedores_NomYApellido(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los vendedores del sistema
        On Error Resume Next
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT nomyape FROM vendedores where activo ='SI' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()
    End Sub
    ''' <summary>
    ''' Checks that a sale id exists and is not marked Eliminado.
    ''' </summary>
    Function Existe_Venta(ByVal unNumero As Double) As Boolean
        'busca por codigo
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT fact_id from factura where fact_id= '" & unNumero & "' AND fact_estado <>'Eliminado' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = True
        Else
            res = False
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Checks whether any PAGO has been recorded in the current account for this sale id.
    ''' </summary>
    Function Existe_Venta_Cta_Cte(ByVal unNumero As Double) As Boolean
        'busca por codigo
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT fact_id from cuenta_corriente where fact_id= '" & unNumero & "' and operacion ='PAGO'  "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = True
        Else
            res = False
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Checks whether any PAGO has been recorded against this purchase id in the supplier current
    ''' account.
    ''' </summary>
    Function Existe_Pagos_Cta_Cte_Prov(ByVal unNumero As Double) As Boolean
        'busca por codigo
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT compra_id from cuenta_corriente_prov where compra_id= '" & unNumero & "' and operacion ='PAGO'  "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = True
        Else
            res = False
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Inserts a rubro in upper case inside the caller's transaction, so it is visible right away
    ''' to Recupero_RUBRO_ID with the same transaction.
    ''' </summary>
    Sub AgregoRubro(ByVal unRubro As String, ByVal tran As OdbcTransaction)
        Dim cmd As New OdbcCommand()
        cmd.Connection = class_ConexionODBC.CONN
        cmd.Transaction = tran
        Dim sql As String
        sql = "INSERT INTO rubros (descrip)   VALUES (? )"
        cmd.CommandText = sql
        cmd.Parameters.Add(Parametro(UCase(unRubro)))
        cmd.ExecuteNonQuery()
    End Sub
    Sub AgregoLocalidad(ByVal unaLocalidad As String, ByVal tran As OdbcTransaction)
        Dim cmd As New OdbcCommand()
        cmd.Connection = class_ConexionODBC.CONN
        cmd.Transaction = tran
        Dim sql As String
        ' A new locality gets an empty provincia.
        sql = "INSERT INTO localidades (descrip,provincia)   VALUES (?,'' )"
        cmd.CommandText = sql
        cmd.Parameters.Add(Parametro(UCase(unaLocalidad)))
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Replaces all rubros and products with the contents of an Access database, within one
    ''' transaction on CONN. It returns True only when that transaction has been committed.
    ''' </summary>
    Function IMPORTACION_PRODUCTOS_MDB() As Boolean
        Dim mrv As Boolean
        Dim cmd As New OdbcCommand()
        Dim sql As String = ""
        Dim bd_origen As String
        bd_origen = "C:\Bd_v05.mdb"
        Dim tran As OdbcTransaction
        cmd.Connection = class_ConexionODBC.CONN
        ' The transaction is started before the Try, so a failure to begin it reaches the caller
        ' directly.
        tran = class_ConexionODBC.CONN.BeginTransaction
        Try
            cmd.Connection = class_ConexionODBC.CONN
            cmd.Transaction = tran

            'IMPORTO LOS RUBROS
            'seleccionamos el campo codigo
            Dim comando As String
            comando = "SELECT * from  rubros order by rubro_id "
            ' The source file is read in read-only mode through the Jet OLE DB provider, on its
            ' own connection outside the ODBC transaction.
            Dim conection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & bd_origen & ";Jet OLEDB:Database Password=YOUR_MDB_PASSWORD;Mode=Read")
            Dim command As New System.Data.OleDb.OleDbCommand(comando, conection)
            Dim reader As System.Data.OleDb.OleDbDataReader

            'borramos los datos de la tabla
            cmd.CommandText = "DELETE FROM rubros "
            ' The DELETE runs inside the transaction, so a later failure and rollback restore the
            ' old rubros.
            cmd.ExecuteNonQuery()

            'abrimos la conexion
            conection.Open()
            'leemos la base access de origen
            reader = command.ExecuteReader()
            'procesamos 

            Do While reader.Read
                sql = "INSERT INTO rubros (descrip)   VALUES (? )"
                cmd.CommandText = sql
                ' The same command is reused for every row, so old parameters must be cleared
                ' before the new one is added.
                cmd.Parameters.Clear()
                ' Column 1 of the source rubros table becomes the description, in upper case. The
                ' server assigns new ids.
                cmd.Parameters.Add(Parametro(UCase(reader.GetString(1))))
                cmd.ExecuteNonQuery()
            Loop
            reader.Close()
            conection.Close()
            ' The busy cursor is shown on the Configuracion_ABM form while products are imported,
            ' and reset after the loop.
            Configuracion_ABM.Cursor = Cursors.WaitCursor

            'AHORA LOS PRODUCTOS
            cmd.Parameters.Clear()
            cmd.CommandText = "DELETE FROM productos "
            cmd.ExecuteNonQuery()

            ' Each source product is joined to its source rubro so that the rubro's description
            ' (column 21 of the joined row) can be mapped to the new id.
            comando = "SELECT * FROM productos p INNER JOIN rubros r on p.rubro_id = r.rubro_id  "
            Dim conection1 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & bd_origen & ";Jet OLEDB:Database Password=YOUR_MDB_PASSWORD;Mode=Read")
            Dim command1 As New System.Data.OleDb.OleDbCommand(comando, conection1)
            Dim reader1 As System.Data.OleDb.OleDbDataReader
            Dim dtprec4 As Double
            Dim dtprec5 As Double
            Dim dtent As String
            Dim dtelab As String
            Dim Local_id As Integer

            'abrimos la conexion
            conection1.Open()
            'leemos la base access de origen
            reader1 = command1.ExecuteReader()
            'procesamos 
            Do While reader1.Read
                ' When a source column is NULL, a value from another column is used: price 3 falls
                ' back to column 2 (price 1), and margin 3 falls back to column 13 (margin 1).
                If reader1.IsDBNull(16) Then
                    dtprec4 = reader1.GetDouble(2)
                Else
                    dtprec4 = reader1.GetDouble(16)
                End If
                If reader1.IsDBNull(17) Then
                    dtprec5 = reader1.GetDouble(13)
                Else
                    dtprec5 = reader1.GetDouble(17)
                End If

                ' NULL text columns become empty strings so that the parameters never carry NULL.
                If reader1.IsDBNull(9) Then
                    dtent = ""
                Else
                    dtent = reader1.GetString(9)
                End If
                If reader1.IsDBNull(5) Then
                    dtelab = ""
                Else
                    dtelab = reader1.GetString(5)
                End If

                ' The rubro id is found by description among the rubros inserted earlier in this
                ' same transaction, and it is 0 when no description matches.
                Local_id = UCase(Recupero_RUBRO_ID(reader1.GetString(21), tran))
                ' Numbers go into the SQL text through Convertir. Source column 4 becomes the
                ' current stock, column 10 fills both the critical and the order stock, brand and
                ' supplier are fixed at 1, and the bulk code and notes are empty.
                sql = "INSERT INTO productos(prod_id, prod_descrip , prod_precos, iva_id ,prod_pre1,prod_pre2,prod_pre3, " & _
                "  prod_rent1, prod_rent2, prod_rent3, prod_stock_act, prod_stock_cri, prod_stock_ped, rubro_id, marca_id, " & _
                "  prod_cod_alternativo, prod_ubicacion, prod_cod_bulto, prov_id,prod_observaciones )   VALUES (?,?,'" & Convertir(reader1.GetDouble(7)) & "',1,'" & Convertir(reader1.GetDouble(2)) & "','" & Convertir(reader1.GetDouble(8)) & "','" & Convertir(dtprec4) & "', " & _
                "   '" & Convertir(reader1.GetDouble(13)) & "','" & Convertir(reader1.GetDouble(14)) & "','" & Convertir(dtprec5) & "','" & Convertir(reader1.GetDouble(4)) & "','" & Convertir(reader1.GetInt32(10)) & "','" & Convertir(reader1.GetInt32(10)) & "','" & Local_id & "',1, " & _
                "  ?,?, '', 1, ''  )"
                cmd.CommandText = sql
                cmd.Parameters.Clear()
                ' The four markers are filled in order: product id (column 0), description (column
                ' 1), alternate code (column 5), and location (column 9).
                cmd.Parameters.Add(Parametro(reader1.GetString(0)))
                cmd.Parameters.Add(Parametro(reader1.GetString(1)))
                cmd.Parameters.Add(Parametro(dtelab))
                cmd.Parameters.Add(Parametro(dtent))
                cmd.ExecuteNonQuery()
            Loop
            reader1.Close()
            conection1.Close()
            Configuracion_ABM.Cursor = Cursors.Default
            ' The success message is shown before Commit. If the commit then fails, the error
            ' message follows it and the function returns False.
            MsgBox("La importacion fue efectuada correctamente", MsgBoxStyle.Information, vsistema_nombre)
            tran.Commit()
            mrv = True
        Catch ex As Exception
            ' The message includes the last SQL text that was built, to show which statement was
            ' running.
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & sql, MsgBoxStyle.Critical, vsistema_nombre)
            ' The rollback is wrapped in its own Try because the transaction may already be
            ' unusable after the error.
            Try : tran.Rollback() : Catch : End Try
        End Try
        Return mrv
    End Function
    ''' <summary>
    ''' Replaces the clients and their opening balances with data from an Access database, in one
    ''' transaction on CONN.
    ''' </summary>
    Function IMPORTACION_CLIENTES_MDB() As Boolean
        Dim mrv As Boolean
        Dim cmd As New OdbcCommand()
        Dim sql As String = ""
        Dim bd_origen As String
        Dim tran As OdbcTransaction
        bd_origen = "Z:\Bd_v05.mdb"
        cmd.Connection = class_ConexionODBC.CONN
        tran = class_ConexionODBC.CONN.BeginTransaction
        Try
            cmd.Connection = class_ConexionODBC.CONN
            cmd.Transaction = tran

            '*******************************************************************
            'IMPORTO LOS ClientES
            'seleccionamos el campo codigo
            Dim comando As String
            Dim nombre As String
            comando = "SELECT * FROM z_clientes "
            Dim conection As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & bd_origen & ";Jet OLEDB:Database Password=YOUR_MDB_PASSWORD;Mode=Read")
            Dim command As New System.Data.OleDb.OleDbCommand(comando, conection)
            Dim reader As System.Data.OleDb.OleDbDataReader

            Configuracion_ABM.Cursor = Cursors.WaitCursor

            'borramos los datos de la tabla
            cmd.CommandText = "DELETE FROM clientes where clie_id not in(1,2,3) "
            cmd.ExecuteNonQuery()
            cmd.CommandText = "DELETE FROM cuenta_corriente where cliente_id not in(1,2,3)"
            cmd.ExecuteNonQuery()


            'abrimos la conexion
            conection.Open()
            'leemos la base access de origen
            reader = command.ExecuteReader()
            'procesamos 
            Do While reader.Read
                ' The stored name is source column 4, a space, then column 3.
                nombre = reader.GetString(4) & " " & reader.GetString(3)
                sql = "INSERT INTO clientes(clie_id, clie_nombres, clie_direccion , clie_telefono)   VALUES (?,?,?,? )"
                cmd.CommandText = sql
                cmd.Parameters.Clear()
                ' The source id (column 0) is kept as clie_id, so ids match the old system.
                cmd.Parameters.Add(Parametro(Convert.ToString(reader.GetValue(0))))
                cmd.Parameters.Add(Parametro(nombre))
                cmd.Parameters.Add(Parametro(reader.GetString(5)))
                cmd.Parameters.Add(Parametro(Convertir(reader.GetString(7))))
                cmd.ExecuteNonQuery()
            Loop
            reader.Close()
            conection.Close()

            '*******************************************************************
            'IMPORTO EL SALDO
            'seleccionamos el campo codigo
            comando = "SELECT round(sum(monto),2) as mon, cliente_id from  clientes_movimientos group by cliente_id "
            Dim conection1 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & bd_origen & ";Jet OLEDB:Database Password=YOUR_MDB_PASSWORD;Mode=Read")
            Dim command1 As New System.Data.OleDb.OleDbCommand(comando, conection1)
            Dim reader1 As System.Data.OleDb.OleDbDataReader
            'abrimos la conexion
            conection1.Open()
            'leemos la base access de origen
            reader1 = command1.ExecuteReader()
            'procesamos 
            Do While reader1.Read
                ' The sign is reversed before it is stored as DEUDA. A source sum of -150.5
                ' becomes a debt of 150.5, linked to invoice 0 and the current business.
                sql = "INSERT INTO cuenta_corriente(operacion,monto,cliente_id,fact_id, negocio)   VALUES ('DEUDA','" & Convertir((reader1.GetDouble(0) * (-1))) & "','" & reader1.GetDouble(1) & "',0 ,?)"
                cmd.CommandText = sql
                cmd.Parameters.Clear()
                cmd.Parameters.Add(Parametro(inicioCentral.sys_negocio))
                cmd.ExecuteNonQuery()
            Loop
            reader1.Close()
            conection1.Close()
            Configuracion_ABM.Cursor = Cursors.Default
            MsgBox("La importacion fue efectuada correctamente", MsgBoxStyle.Information, vsistema_nombre)
            tran.Commit()
            mrv = True
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & sql, MsgBoxStyle.Critical, vsistema_nombre)
            Try : tran.Rollback() : Catch : End Try
        End Try
        Return mrv
    End Function
    ''' <summary>
    ''' Returns the name of a profile 1 user whose key matches, or "" when none matches. If two such
    ''' users share a key, the first row wins.
    ''' </summary>
    Function Recupero_USER_NAME_ADMIN(ByVal unaClave As String) As String
        'recupera el nombre del usuario administrador segun la clave
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As String
        sql = "SELECT usu_nombre from usuarios WHERE usu_clave = ? and usu_perfil=1 "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaClave))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        Else
            res = ""
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Same key lookup with no profile restriction.
    ''' </summary>
    Function Recupero_USER_NAME(ByVal unaClave As String) As String
        'recupera el nombre del usuario segun la clave
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As String
        sql = "SELECT usu_nombre from usuarios WHERE usu_clave = ?  "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaClave))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        Else
            res = ""
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Replaces every match, starting at position 1, with a case-insensitive comparison, so ("Hola
    ''' HOLA", "hola", "x") gives "x x".
    ''' </summary>
    Function reemplazarTexto(ByVal textoCompleto As String, ByVal textoBuscar As String, ByVal textoReemplazar As String) As String
        Dim textoNuevo As String = Replace(textoCompleto, textoBuscar, textoReemplazar, 1, -1, CompareMethod.Text)
        Return textoNuevo
    End Function

    ''' <summary>
    ''' Returns the seller id by full name, or 0 when there is no match.
    ''' </summary>
    Function Recupero_VENDEDOR_ID(ByVal unaDescrip As String) As Integer
        'recupera el id de vendedor segun el nombre
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from vendedores WHERE nomyape = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()

        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function

    ''' <summary>
    ''' Tells whether the invoice layout lists the field.
    ''' </summary>
    Function Existe_Campo_Factura(ByVal unCampo As String, ByVal unaFactura As String) As Boolean
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT factura from conf_facturas WHERE campo = ? and factura = ?"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unCampo))
        cmd.Parameters.Add(Parametro(unaFactura))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = True
        Else
            res = False
        End If
        reg.Close()
        Return res
    End Function

    ''' <summary>
    ''' Hands out the current number of a receipt book and advances it, both inside the caller's
    ''' transaction, so a rollback also undoes the increment.
    ''' </summary>
    Function NumeracionTalonario(ByVal unTalonario As String, ByVal tran As OdbcTransaction) As Double
        'funcion q resuelve la numeracion del talonario
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Double
        sql = "SELECT tal_numero FROM talonario where tal_id= ?"
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unTalonario))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()
        ' For example, tal_numero 120 returns 120 and leaves the row at 121.
        If reg.Read Then
            res = reg.GetDouble(0)
        Else
            ' A receipt book with no row starts at 1. The following UPDATE then matches nothing,
            ' so the next call also gets 1.
            res = 1
        End If
        reg.Close()
        'ESTO LO TENGO Q HACER AQUI PARA Q EN CASO DE ERROR LO HAGA AUTOMATICAMENTE
        SiguienteNumeracionTalonario(unTalonario, tran)
        Return res
    End Function
    ''' <summary>
    ''' The increment runs on CONN under tran, so tran has to belong to CONN. A failure is shown in
    ''' a message box and rethrown, so NumeracionTalonario returns no number.
    ''' </summary>
    Sub SiguienteNumeracionTalonario(ByVal unTalonario As String, ByVal tran As OdbcTransaction)
        'esta funcion realiza la actualizacion del numero de talonario
        Dim cmd As New OdbcCommand()
        cmd.Connection = class_ConexionODBC.CONN
        cmd.Transaction = tran
        Try
            ' The increment is computed by the server from the stored value, not from the number
            ' read by NumeracionTalonario.
            cmd.CommandText = "UPDATE talonario set tal_numero=tal_numero+1 where tal_id= ? "
            cmd.Parameters.Add(Parametro(unTalonario))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Throw
        End Try
    End Sub
    Sub LlenoCombo_Estados_Factura2(ByRef unCombo As ComboBox, ByVal unEstadoActual As String)
        'esta funcion se utiliza para alimentar los estados segun el actual
        unCombo.Items.Clear()
        Select Case unEstadoActual
            Case "Inicial"
                unCombo.Items.Add("Emitido")
                unCombo.Items.Add("Caducado")
                unCombo.Items.Add("Finalizado")
            Case "A Enviar"
                unCombo.Items.Add("Finalizado")
                unCombo.Items.Add("Problemas al Enviar")
                unCombo.Items.Add("Inicial")
            Case "Finalizado"
                unCombo.Items.Add("A Enviar")
                unCombo.Items.Add("Inicial")
           
            Case "Problemas al Enviar"
                unCombo.Items.Add("No Enviado")
                unCombo.Items.Add("A Enviar")
            Case "No Enviado"
                unCombo.Items.Add("A Enviar")
            Case "Caducado"
                unCombo.Items.Add("Inicial")
               
            Case Else
                unCombo.Items.Add("Todos")
                unCombo.Items.Add("Inicial")
               
                unCombo.Items.Add("Finalizado")
                unCombo.Items.Add("A Enviar")
                unCombo.Items.Add("Problemas al Enviar")
                unCombo.Items.Add("No Enviado")
                unCombo.Items.Add("Caducado")
        End Select
        Try
            unCombo.SelectedIndex = 0
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Fixed list of return states, with "Nunca" selected.
    ''' </summary>
    Sub LlenoCombo_Estados_Devolucion(ByRef unCombo As ComboBox)
        unCombo.Items.Clear()
        unCombo.Items.Add("Nunca")
        unCombo.Items.Add("No Enviado")
        unCombo.Items.Add("Caducado")
        unCombo.Items.Add("Nota de Credito")
        unCombo.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Delivery-state transitions. For example, "En Ruta" may go back to the warehouse, be
    ''' cancelled, or be delivered.
    ''' </summary>
    Sub LlenoCombo_Estados_Factura(ByRef unCombo As ComboBox, ByVal unEstadoActual As String)
        'esta funcion se utiliza para alimentar los estados segun el actual
        unCombo.Items.Clear()
        Select Case unEstadoActual
            Case "Emitido en Deposito"
                unCombo.Items.Add("En Ruta")
            Case "En Ruta"
                unCombo.Items.Add("Emitido en Deposito")
                unCombo.Items.Add("Cancelado")
                unCombo.Items.Add("Entregado")
            ' "Entregado" has no next state. The combo stays empty and the Try below absorbs the
            ' selection error.
            Case "Entregado"
            Case "Cancelado"
                unCombo.Items.Add("Emitido en Deposito")
                unCombo.Items.Add("En Ruta")
            Case Else
                unCombo.Items.Add("Todos")
                unCombo.Items.Add("Emitido en Deposito")
                unCombo.Items.Add("En Ruta")
                unCombo.Items.Add("Entregado")
                unCombo.Items.Add("Cancelado")
        End Select
        Try
            unCombo.SelectedIndex = 0
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Returns the highest sale id that is not deleted. The implicit conversion of the text result
    ''' needs at least one such row, because MAX gives NULL otherwise.
    ''' </summary>
    Function Recupero_VENTA_ULTIMO_NUMERO() As Double
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Double
        sql = "SELECT max(fact_id) from factura WHERE fact_estado <> 'Eliminado'  "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        Else
            res = 0
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the VAT rate of a product from view_productos, or 0 for an unknown code.
    ''' </summary>
    Function Producto_IVA(ByVal unCodigo As String) As Double
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Double
        sql = "SELECT iva_valor from view_productos where prod_id= ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unCodigo))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetDouble(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Builds a display label for a sale. For A and B invoices it shows the fiscal number, such as
    ''' "FACTURA B: 123". Other types show the internal id, such as "REMITO: 57". An unknown id
    ''' gives "".
    ''' </summary>
    Function Recupero_FACTURA_NUMERO(ByVal unaFactura As Double) As String
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT fact_tipo, fact_numero FROM factura where fact_id= " & unaFactura & "  "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            If reg.GetString(0) = "FACTURA A" Or reg.GetString(0) = "FACTURA B" Then
                Recupero_FACTURA_NUMERO = reg.GetString(0) & ": " & reg.GetString(1)
            Else
                Recupero_FACTURA_NUMERO = reg.GetString(0) & ": " & unaFactura.ToString
            End If

        Else
            Recupero_FACTURA_NUMERO = ""
        End If
        reg.Close()
    End Function
    ''' <summary>
    ''' Fixed invoice letters, with "R" selected.
    ''' </summary>
    Sub LlenoCombo_TIPO_FACTURA(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los tipos de factura
        unCombo.Items.Clear()
        unCombo.Items.Add("R")
        unCombo.Items.Add("A")
        unCombo.Items.Add("B")
        unCombo.Items.Add("C")
        unCombo.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Adds one label row to productos_temp. The price goes into the SQL text through Convertir,
    ''' and the code and description go as parameters.
    ''' </summary>
    Sub INSERTO_ETIQUETA_PRODUCTO(ByVal unCodigo As String, ByVal unaDescrip As String, ByVal unPrecio As Double)
        Dim ETI As New Productos_MULTISELECT
        Dim cmd As New OdbcCommand
        cmd.CommandText = "INSERT INTO productos_temp (prod_id, prod_descrip, prod_precio) values (?,?,'" & Convertir(unPrecio) & "') "
        cmd.Parameters.Add(Parametro(unCodigo))
        cmd.Parameters.Add(Parametro(unaDescrip))
        cmd.Connection = class_ConexionODBC.CONN
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Returns price list 1 of a product, or 0 when the product does not exist.
    ''' </summary>
    Function Recupero_PRECIO_PRODUCTO(ByVal unProd_id As String) As Double
        Dim res As Double
        Dim sql As String
        sql = "SELECT prod_pre1  FROM productos where prod_id = ?   "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd_id))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = Convert.ToDouble(reg!prod_pre1)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Fills the combo with the expense detail descriptions and selects the first. An empty table
    ''' throws here.
    ''' </summary>
    Sub LlenoCombo_GASTOS_DETALLE(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los detalles de gastos
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM gastos_det "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()
    End Sub


    ''' <summary>
    ''' Returns the expense detail id. Convert.ToInt16 limits it to 32767.
    ''' </summary>
    Function Recupero_GASTO_DET_ID(ByVal unGasto_desc As String) As Integer
        Dim res As Integer
        Dim sql As String
        sql = "SELECT id  FROM gastos_det where descrip = ?   "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unGasto_desc))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = Convert.ToInt16(reg!id)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the highest sale id, counting deleted ones too, or 0 when anything fails.
    ''' </summary>
    Function Recupero_ULTIMA_VENTA() As Double
        'funcion auxiliar
        On Error GoTo mal
        Dim sql As String
        sql = "SELECT max(fact_id) from factura "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        ' A one-line If with no Else: when Read returns False, the function value stays 0.
        If reg.Read Then Recupero_ULTIMA_VENTA = reg.GetDouble(0)
        reg.Close()
        Exit Function
mal:
        Recupero_ULTIMA_VENTA = 0
        ' The reader may still be Nothing if the error came from ExecuteReader, hence the check
        ' before closing it.
        If reg IsNot Nothing Then reg.Close()
    End Function
    ''' <summary>
    ''' Inserts a brand in upper case within the caller's transaction.
    ''' </summary>
    Sub AgregoMarca(ByVal unaMarca As String, ByVal tran As OdbcTransaction)
        Dim cmd As New OdbcCommand()
        cmd.Connection = class_ConexionODBC.CONN
        cmd.Transaction = tran
        Dim sql As String
        sql = "INSERT INTO marcas (descrip)   VALUES (? )"
        cmd.CommandText = sql
        cmd.Parameters.Add(Parametro(UCase(unaMarca)))
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Inserts a supplier with only its company name, in upper case, within the caller's
    ''' transaction.
    ''' </summary>
    Sub AgregoProveedor(ByVal unProveedor As String, ByVal tran As OdbcTransaction)
        Dim cmd As New OdbcCommand()
        cmd.Connection = class_ConexionODBC.CONN
        cmd.Transaction = tran
        Dim sql As String
        sql = "INSERT INTO proveedores (prov_razsoc)   VALUES (? )"
        cmd.CommandText = sql
        cmd.Parameters.Add(Parametro(UCase(unProveedor)))
        cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Returns the profit of one supplier's sales.
    ''' </summary>
    Function RECUPERO_GANANCIA_PROVEEDOR(ByVal unProv As String) As Double
        'funcion auxiliar. Devuelve la ganancia por cada proveedor
        Dim sql As String
        Dim res As Double
        Dim cmd As OdbcCommand
        ' Each sale detail row adds unit price times quantity minus prod_precos. A row with price
        ' 10, quantity 3 and precos 18 adds 12. A supplier with no sales gives no group row, and
        ' therefore 0.
        sql = "SELECT sum((prod_preciou*prod_cant)- prod_precos) as Ganancia " & _
                " FROM view_ventas_detalle WHERE prov_razsoc= ? " & _
                " GROUP by prov_razsoc "
        cmd = New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProv))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)

        Else
            res = 0
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns True only when clie_hab_cta is exactly "SI". Any other value, or an unknown client,
    ''' gives False.
    ''' </summary>
    Function Recupero_CLIENTE_HAB_CTA(ByVal unClieID As Double) As Boolean
        'devuelve si la cuenta esta habilitada
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT clie_hab_cta from clientes WHERE clie_id ='" & unClieID & "' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = IIf(reg.GetString(0) = "SI", True, False)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Adds unaCantidad identical label rows, one per unit. Zero or a negative count adds none.
    ''' </summary>
    Sub INSERTO_ETIQUETA_PRODUCTO_CANT(ByVal unCodigo As String, ByVal unaDescrip As String, ByVal unPrecio As Double, ByVal unaCantidad As Integer)
        Dim ETI As New Productos_MULTISELECT
        Dim cmd As New OdbcCommand
        For i = 1 To unaCantidad
            cmd.CommandText = "INSERT INTO productos_temp (prod_id, prod_descrip, prod_precio) values (?,?,'" & Convertir(unPrecio) & "') "
            cmd.Parameters.Clear()
            cmd.Parameters.Add(Parametro(unCodigo))
            cmd.Parameters.Add(Parametro(unaDescrip))
            cmd.Connection = class_ConexionODBC.CONN
            cmd.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' Returns the default order quantity (prod_stock_ped), or 0 for an unknown product.
    ''' </summary>
    Function Recupero_Producto_CantDef(ByVal unCodigo As String) As Integer
        Dim res As Integer
        Dim sql As String
        sql = "SELECT prod_stock_ped from productos WHERE prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unCodigo))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetInt16(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns a product's price from the list chosen by the number given as text.
    ''' </summary>
    Function Producto_PRECIO_SEGUN_LISTA(ByVal unCodigo As String, ByVal unaLista As String) As Double
        Dim campo As String = ""
        ' The text list is compared with numeric cases, so "2" selects prod_pre2. Any value
        ' outside 1 to 5 leaves campo empty, and the query below then has no column and fails.
        Select Case unaLista
            Case 1
                campo = "prod_pre1"
            Case 2
                campo = "prod_pre2"
            Case 3
                campo = "prod_pre3"
            Case 4
                campo = "prod_pre4"
            
            Case 5
                campo = "prod_pre5"
        End Select
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Double
        ' The column name is joined into the SQL text because a marker cannot stand for a column.
        sql = "SELECT " & campo & " from view_productos where prod_id= ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unCodigo))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetDouble(0)
        Else
            res = 0
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the schema version stored in the database, or "0.0.0" when the table is empty or the
    ''' query fails, for example because the table does not exist yet.
    ''' </summary>
    Function Version_Sistema_BD() As String
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT version from version "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Try
            reg = cmd.ExecuteReader()
            If reg.Read Then
                Version_Sistema_BD = reg.GetString(0)
            Else
                Version_Sistema_BD = "0.0.0"
            End If
            reg.Close()
        Catch ex As Exception
            Version_Sistema_BD = "0.0.0"
        End Try

    End Function
    ''' <summary>
    ''' Writes the program's version into every row of the version table. Errors are shown and not
    ''' rethrown.
    ''' </summary>
    Sub Version_UPDATE()
        Dim cmd As New OdbcCommand()
        cmd.Connection = class_ConexionODBC.CONN
        Try
            cmd.CommandText = "UPDATE version set version= ? "
            cmd.Parameters.Add(Parametro(vsistema_version))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error al actualizar la version: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the combo with carriers. The Catch closes the reader when the selection fails on an
    ''' empty table.
    ''' </summary>
    Sub LlenoCombo_TRANSPORTISTA(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los transportistas
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT nomyape FROM transportista "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        Try
            unCombo.Items.Clear()
            While reg.Read
                unCombo.Items.Add(reg.GetString(0))
            End While
            unCombo.SelectedIndex = 0
            reg.Close()
        Catch ex As Exception
            reg.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fixed cheque states, with "Inicial" selected.
    ''' </summary>
    Sub LlenoCombo_CHEQUE_ESTADO(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los estados de un cheque
        unCombo.Items.Clear()
        unCombo.Items.Add("Inicial")
        unCombo.Items.Add("Emitido")
        unCombo.Items.Add("A Cobrar")
        unCombo.Items.Add("Cobrado")
        unCombo.Items.Add("Rechazado")
        unCombo.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Returns the bank id by description, or 0 when there is no match.
    ''' </summary>
    Function Recupero_BANCO_ID(ByVal unaDescrip As String) As Integer
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT id from bancos WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Fills the combo with banks, with the same reader closing as LlenoCombo_TRANSPORTISTA when
    ''' the table is empty.
    ''' </summary>
    Sub LlenoCombo_BANCOS(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los bancos
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM bancos "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        Try
            unCombo.Items.Clear()
            While reg.Read
                unCombo.Items.Add(reg.GetString(0))
            End While
            unCombo.SelectedIndex = 0
            reg.Close()
        Catch ex As Exception
            reg.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the remote code of a rubro-like row, looked up by description in the table named by
    ''' the caller, or 0 when no row matches.
    ''' </summary>
    Function Recupero_RUBRO_SUBRUB_ID(ByVal unaDescrip As String, ByVal unaTabla As String, ByVal tran As OdbcTransaction) As Integer
        'se usa para online
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Integer
        sql = "SELECT cod_remoto from " & unaTabla & " WHERE descrip = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaDescrip))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()

        If reg.Read Then
            'EN ESTE CASO recupero este dato
            res = reg.GetString(0)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the product's envio_web flag, or "NO" for an unknown product.
    ''' </summary>
    Function Recupero_Producto_EnvioWeb(ByVal unProd_id As String, ByVal tran As OdbcTransaction) As String
        Dim res As String
        Dim sql As String
        sql = "SELECT envio_web FROM productos where prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd_id))
        cmd.Transaction = tran
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetString(0)
        Else
            res = "NO"
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the subrubro id of a product within the transaction, or 0 when the product is
    ''' unknown. GetInt16 reads it as a 16-bit value.
    ''' </summary>
    Function Recupero_Producto_SubRubroID(ByVal unProd_id As String, ByVal tran As OdbcTransaction) As Integer
        Dim res As Integer
        Dim sql As String
        sql = "SELECT subrubro_id FROM productos where prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd_id))
        cmd.Transaction = tran
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetInt16(0)
        Else
            res = 0
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Same read for the third-level category id.
    ''' </summary>
    Function Recupero_Producto_SubRubro3ID(ByVal unProd_id As String, ByVal tran As OdbcTransaction) As Integer
        Dim res As Integer
        Dim sql As String
        sql = "SELECT subrubro3_id FROM productos where prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd_id))
        cmd.Transaction = tran
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = reg.GetInt16(0)
        Else
            res = 0
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the remote code column named by the caller for a product.
    ''' </summary>
    Function Recupero_Producto_CodRemoto(ByVal vProdID As String, ByVal unCampoCodRem As String, ByVal tran As OdbcTransaction) As String
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT " & unCampoCodRem & " from view_productos WHERE prod_id = ? "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(vProdID))
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()

        If reg.Read Then
            ' Both a NULL column and a missing product give "0", so callers see one value for "no
            ' remote code".
            If reg.IsDBNull(0) Then
                Recupero_Producto_CodRemoto = "0"
            Else
                Recupero_Producto_CodRemoto = reg.GetString(0)
            End If
        Else
            Recupero_Producto_CodRemoto = "0"
        End If
        reg.Close()

    End Function
    ''' <summary>
    ''' Transaction overload of the price-list-1 lookup. It returns 0 for an unknown product.
    ''' </summary>
    Function Recupero_PRECIO_PRODUCTO(ByVal unProd_id As String, ByVal tran As OdbcTransaction) As Double
        'Recupero el precio 1 de lista (el de haber) del prod
        Dim res As Double
        Dim sql As String
        sql = "SELECT prod_pre1  FROM productos where prod_id = ?   "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd_id))
        cmd.Transaction = tran
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            res = Convert.ToDouble(reg!prod_pre1)
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Returns the stock of every line of a sale, logging each change in productos_hist, inside the
    ''' caller's transaction.
    ''' </summary>
    Sub ReestablecerSTOCK(ByVal unaVentaID As Double, ByVal tran As OdbcTransaction)
        'esta funcion, toma una venta(factura) y le suma el stock d nuevo a los productos
        Dim cmd As New OdbcCommand()
        cmd.Connection = class_ConexionODBC.CONN
        Dim rs As System.Data.DataTable
        Dim da_rub As System.Data.Odbc.OdbcDataAdapter
        Dim sql As String
        Dim AUX As String = ""
        Dim VProdID As String
        Dim vCant As Double
        Dim vstockAnt As Double = 0
        Dim vStockNuevo As Double = 0
        sql = "SELECT * FROM factura_detalle where fact_id= '" & unaVentaID & "' "
        ' The detail rows are read through a separate connection, so only committed lines of the
        ' sale are returned.
        da_rub = New System.Data.Odbc.OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
        rs = New System.Data.DataTable
        da_rub.Fill(rs)
        cmd.Transaction = tran
        For Each ROW As DataRow In rs.Rows
            'primero tomo el stock actual-
            VProdID = ROW.Item("prod_id")
            vCant = ROW.Item("prod_cant")
            ' The stock is read on CONN within the transaction, so it includes earlier increments
            ' from this loop. A product on two lines with 2 and 3 units and a stock of 10 is
            ' logged as 10 to 12, then 12 to 15.
            vstockAnt = Stock_Producto(VProdID, tran)
            vStockNuevo = vstockAnt + vCant
            'LOGUEO EL EVENTO DE PRODUCTO
            AUX = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " & _
            " VALUES (?, 'Carga de Stock por Edicion de Venta', '" & Convertir(vstockAnt) & "', '" & Convertir(vStockNuevo) & "'   " & _
            ",?, ?) "
            ' The history row is written before the stock update. The three markers take the
            ' product id, the user name, and the host, in that order.
            cmd.CommandText = AUX
            cmd.Parameters.Clear()
            cmd.Parameters.Add(Parametro(VProdID))
            cmd.Parameters.Add(Parametro(vclass_login.NombreUsuario))
            cmd.Parameters.Add(Parametro(vclass_login.HostUsuario))
            cmd.ExecuteNonQuery()
            ' The quantity is added by the server to the stored stock, so the update does not
            ' depend on the value logged above.
            AUX = "UPDATE productos set prod_stock_act= prod_stock_act + '" & Convertir(vCant) & "' where prod_id= ? "
            cmd.CommandText = AUX
            cmd.Parameters.Clear()
            cmd.Parameters.Add(Parametro(VProdID))
            cmd.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' Returns the devol_stock flag of a sale inside the transaction, or "NO" when the sale does
    ''' not exist.
    ''' </summary>
    Function Recupero_FACTURA_HUBO_DEVOL_STOCK_CAMBIO_ESTADO(ByVal unaFactID As Double, ByVal tran As OdbcTransaction) As String
        'busca si la factura tuvo alguna devolucion
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT devol_stock from factura WHERE fact_id ='" & unaFactID & "' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim mrv As String = "NO"
        cmd.Transaction = tran
        reg = cmd.ExecuteReader()
        If reg.Read Then
            mrv = reg.GetString(0)
        End If
        reg.Close()
        Return mrv
    End Function
    ''' <summary>
    ''' Same flag read without a transaction.
    ''' </summary>
    Function Recupero_FACTURA_HUBO_DEVOL_STOCK_CAMBIO_ESTADO(ByVal unaFactID As Double) As String
        'busca si la factura tuvo alguna devolucion
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT devol_stock from factura WHERE fact_id ='" & unaFactID & "' "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim mrv As String = "NO"
        reg = cmd.ExecuteReader()
        If reg.Read Then
            mrv = reg.GetString(0)
        End If
        reg.Close()
        Return mrv
    End Function
    ''' <summary>
    ''' Tells whether a payment with the same terminal, date, time and sequence has already been
    ''' imported, so an import file can skip rows already loaded.
    ''' </summary>
    Function Existe_Pago_Pagofacil(ByVal unaTerminal As String, ByVal unaFecha As String, ByVal unaHora As String, ByVal unaTrans As String) As Boolean
        'busca por terminal, fecha, hora y transaccion
        Dim reg As OdbcDataReader
        Dim sql As String
        Dim res As Boolean
        sql = "SELECT id from import_rapipago WHERE terminal= ? and fecpay= ? and hspay= ? and secterm= ?  "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unaTerminal))
        cmd.Parameters.Add(Parametro(unaFecha))
        cmd.Parameters.Add(Parametro(unaHora))
        cmd.Parameters.Add(Parametro(unaTrans))
        reg = cmd.ExecuteReader()
        If reg.Read Then
            res = True
        Else
            res = False
        End If
        reg.Close()
        Return res
    End Function
    ''' <summary>
    ''' Fills the combo with business names in alphabetical order and selects the first. An empty
    ''' table throws here.
    ''' </summary>
    Sub LlenoCombo_NEGOCIOS(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con los distintos 
        'Negocios
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM negocios order by descrip "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()

    End Sub
    ''' <summary>
    ''' Returns the company name from the first conf_com row, or "No Autorizado" when the table is
    ''' empty. A NULL name gives an empty string.
    ''' </summary>
    Function RecuperoLICENCIA_DESC() As String
        Dim reg As OdbcDataReader
        Dim mrv As String = "No Autorizado"
        Dim sql As String
        Dim licencia As String = ""
        sql = "SELECT com_nombre FROM conf_com "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            mrv = Convert.ToString(reg!com_nombre)
        Else
            mrv = "No Autorizado"
        End If
        reg.Close()

        Return mrv
    End Function
    ''' <summary>
    ''' Asks where to save an export and returns the chosen path, or "" on cancel. With "pdf", the
    ''' filter is "Archivos de (*.pdf)|*.pdf" and the suggested file is Etiquetas_PDF.pdf.
    ''' </summary>
    Public Function RutaDeArhivo_Exportado(ByVal unTipo As String) As String
        Dim ofd As New SaveFileDialog
        ofd.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ofd.Title = "EXPORTAR ETIQUETA " & unTipo
        ofd.CheckFileExists = False
        ofd.CheckPathExists = True
        ofd.DefaultExt = unTipo
        ofd.FileName = "Etiquetas_PDF"
        ofd.Filter = "Archivos de (*." & unTipo & ")|*." & unTipo & ""
        ofd.FilterIndex = 2
        ofd.RestoreDirectory = True
        If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            RutaDeArhivo_Exportado = ofd.FileName

        Else
            RutaDeArhivo_Exportado = ""
        End If
    End Function
    Sub LlenoCombo_TARJETAS(ByRef unCombo As ComboBox)
        'Esta funcion llena un combo con las tarjetas
        Dim reg As OdbcDataReader
        Dim sql As String
        sql = "SELECT descrip FROM tarjetas "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        unCombo.Items.Clear()
        unCombo.Items.Add("")
        While reg.Read
            unCombo.Items.Add(reg.GetString(0))
        End While
        unCombo.SelectedIndex = 0
        reg.Close()
    End Sub
    ''' <summary>
    ''' Shows the button with the number of products below their critical stock, and hides it when
    ''' there are none.
    ''' </summary>
    Sub ALERTAS_TEXTO_BOTON(ByVal unControl As ToolStripButton)
        Dim sql As String
        Dim cmd As OdbcCommand
        Dim reg As OdbcDataReader
        ' Only products with a critical level above zero count. Critical 5 with stock 3 counts,
        ' and critical 0 never counts.
        sql = "SELECT count(prod_id) as Cant FROM view_productos  WHERE (prod_stock_cri >0 AND prod_stock_cri >prod_stock_act) "
        cmd = New OdbcCommand(sql, class_ConexionODBC.CONN)
        reg = cmd.ExecuteReader()
        If reg.Read Then
            ' COUNT always returns one row, so the choice depends on whether the count text is
            ' "0".
            If reg.GetString(0) <> "0" Then
                unControl.Text = "ALERTAS (" & reg.GetString(0) & ")"
                unControl.Visible = True
            Else
                unControl.Text = "NO HAY ALERTAS"
                unControl.Visible = False
            End If
        Else
            unControl.Text = "NO HAY ALERTAS"
            unControl.Visible = False
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Sends every line of a purchase to the label table, one label per unit bought, then confirms
    ''' with a message.
    ''' </summary>
    Sub EnvioEtiquetasUnaCompra(ByVal unaCompraID As Double)
        Dim sql As String
        Dim cmd As OdbcCommand
        sql = "SELECT * FROM view_compras v where compra_id= '" & unaCompraID & "' "
        cmd = New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim rs As System.Data.DataTable
        Dim da_rub As System.Data.Odbc.OdbcDataAdapter
        ' The lines are loaded through a separate connection, so only a committed purchase is
        ' read.
        da_rub = New System.Data.Odbc.OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
        rs = New System.Data.DataTable
        da_rub.Fill(rs)
        For Each ROW As DataRow In rs.Rows
            INSERTO_ETIQUETA_PRODUCTO_CANT(ROW.Item("prod_id"), ROW.Item("prod_descrip"), ROW.Item("prod_precio"), ROW.Item("prod_cant"))
        Next
        MsgBox("Los productos fueron enviados a etiquetas", MsgBoxStyle.Information, "SCC Inventarios")
    End Sub
    ''' <summary>
    ''' Returns the plain average of the five most recent supplier list prices, rounded to 2
    ''' decimals, with each price weighing the same. Prices 10, 12 and 14 give 12. A product with no
    ''' prices gives 0.
    ''' </summary>
    Public Function PRECIO_PONDERADO(ByVal unProd As String) As Double
        Dim res As Double
        Dim sql As String
        sql = "SELECT AVG(precio) from ( " & _
                    " SELECT precio " & _
                    "FROM proveedores_listas p WHERE prod_id= ?  " & _
                    "order by fecha_actualizacion desc limit 5 ) foo "
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unProd))
        Dim reg As OdbcDataReader = cmd.ExecuteReader()
        If reg.Read Then
            If reg.IsDBNull(0) Then
                res = 0
            Else
                res = Math.Round(reg.GetDouble(0), 2)
            End If
        End If
        reg.Close()
        Return res
    End Function
    Public Function Recupero_Estado_Envio_Web(ByVal unID As String) As String
        Dim cmd As New OdbcCommand("SELECT estado_web FROM factura WHERE  fact_id = ? ", class_ConexionODBC.CONN)
        cmd.Parameters.Add(Parametro(unID))
        Dim res As String
        ' ExecuteScalar returns Nothing when the sale does not exist, so the result is then
        ' Nothing and not an empty string.
        res = cmd.ExecuteScalar
        Return res
    End Function
    ''' <summary>
    ''' Turns a text value into a positional ODBC parameter. Nothing becomes "", so no parameter is
    ''' sent as NULL. The empty name works because ODBC binds parameters by the order of the ?
    ''' marks.
    ''' </summary>
    Private Function Parametro(ByVal unValor As String) As OdbcParameter
        'arma un parametro de texto para las consultas
        Return New OdbcParameter("", If(unValor, ""))
    End Function
End Module
