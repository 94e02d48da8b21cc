' Holds program-wide settings, small text helpers for decimal entry, ";" exports and grid filters,
' and the start-up schema upgrade for the database reached through the shared connection CONN.
' VerificoVersion compares the program's version string with the one read from the database and,
' when the program's sorts higher, runs Actualizo_Version_del_Sistema. That routine asks
' INFORMATION_SCHEMA, through ExisteTabla and ExisteColumna, whether each step's marker table or
' column exists. It runs each step whose marker is missing, then rebuilds the reporting views. It
' stamps the new version only when the module-level flag vfallo_actualizacion stayed False. The
' steps are listed so that each one finds the tables and columns that earlier steps create,
' including those it places new columns AFTER.
Imports LanteVia.LIBRERIAS
Imports LanteVia.class_ConexionODBC
Imports Microsoft.Data.Odbc



Module mod_declaraciones

    ''' <summary>
    ''' One shared instance for the whole program, built with three empty strings when the module is
    ''' first used.
    ''' </summary>
    Public vclass_login As New class_login("", "", "")
    ''' <summary>
    ''' VerificoVersion compares this text with the version stored in the database. Raising it above
    ''' the stored value makes the upgrade run at the next start, and the same text is what a
    ''' successful upgrade leaves behind.
    ''' </summary>
    Public vsistema_version As String = "3.0.2"
    Public vsistema_ult_act As String = "30/01/2018"
    Public vsistema_nombre As String = "SCC Inventarios"
    Public vsistema_DSN As String = "scc_inventarios"


    ''' <summary>
    ''' Builds the result one character at a time and swaps every comma for a period, leaving
    ''' everything else untouched. For example, "12,50" becomes "12.50", and "1.234,5" becomes
    ''' "1.234.5" because existing periods are kept.
    ''' </summary>
    Public Function Convertir(ByVal TextoIni As String) As String
        Dim i, n As Integer
        Dim Letra, Texto As String
        ' Len of Nothing is 0 in Visual Basic, so a Nothing or empty input skips the loop and
        ' returns an empty string.
        n = Len(TextoIni)
        Texto = ""
        For i = 1 To n
            ' Mid counts from 1, which is why the loop runs from 1 to n rather than from 0.
            Letra = Mid(TextoIni, i, 1)
            If Letra <> "," Then
                Texto = Texto & Letra
            Else
                Texto = Texto & "."
            End If
        Next
        Convertir = Texto
    End Function

    ''' <summary>
    ''' A grid value as one field of a ";" export, as text the way the exports join it: a value
    ''' holding the separator, a quote or a line break is quoted, with its own quotes doubled; any
    ''' other value is written as it is.
    ''' </summary>
    Public Function CampoCsv(ByVal valor As Object) As String
        ' Concatenating with an empty string turns Nothing into "" and any other value into its
        ' text, so the checks below always work on a String.
        Dim texto As String = valor & ""
        ' A carriage return or line feed counts on its own, so a value holding only a bare line
        ' feed is quoted as well.
        If texto.IndexOfAny(New Char() {";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            ' For example, the text a;b becomes "a;b", and say "hi" becomes "say ""hi""" with each
            ' inner quote doubled.
            Return """" & texto.Replace("""", """""") & """"
        End If
        Return texto
    End Function

    ''' <summary>
    ''' Opens an export file anew: OpenWrite does not truncate, so an earlier file is deleted first.
    ''' When the earlier file is still open in another program, the error is shown and Nothing is
    ''' returned.
    ''' </summary>
    Public Function AbroArchivoExportacion(ByVal unaRuta As String) As IO.Stream
        Try
            ' File.Delete raises no error when the file does not exist, so a first export reaches
            ' OpenWrite normally.
            IO.File.Delete(unaRuta)
            ' After the delete, OpenWrite always starts from an empty file, so nothing from a
            ' longer earlier export can remain after the new content.
            Return IO.File.OpenWrite(unaRuta)
        Catch ex As Exception
            ' The exception's Source becomes the message box title, and its Message becomes the
            ' text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
            ' Callers must test for Nothing before writing, because this is how a locked or
            ' unwritable path is reported.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Search text as a literal inside a quoted LIKE pattern of a BindingSource filter: the
    ''' wildcards and brackets are bracketed and single quotes doubled.
    ''' </summary>
    Public Function EscaparFiltro(ByVal texto As String) As String
        ' Builds the escaped copy character by character, so the original text is never changed.
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In texto
            Select Case c
                ' Wrapping a wildcard or bracket in brackets makes the filter read it as that
                ' character. For example, 50% becomes 50[%] and a*b becomes a[*]b.
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    ' Doubling the quote keeps it inside the quoted pattern. For example, O'Neil
                    ' becomes O''Neil.
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function


    ''' <summary>
    ''' Returns True when INFORMATION_SCHEMA lists a table with this name in the schema given by
    ''' vdb, and False otherwise.
    ''' </summary>
    Public Function ExisteTabla(ByVal unaTabla As String) As Boolean
        'Compruebo si existe la tabla
        Dim command As OdbcCommand
        Dim reader_cliente As OdbcDataReader
        Dim strSQLcli As String

        ' ODBC binds "?" markers by position, not by name, so the two Parameters.Add calls below
        ' must keep this order: schema first, then table.
        strSQLcli = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_SCHEMA = ? AND TABLE_NAME = ?  "
        command = New OdbcCommand(strSQLcli, CONN)
        ' If(vdb, "") sends an empty string in place of Nothing, so the command always has a value
        ' to bind.
        command.Parameters.Add(New OdbcParameter("schema", If(vdb, "")))
        command.Parameters.Add(New OdbcParameter("tabla", If(unaTabla, "")))
        ' Errors from the query are not caught here, so they reach the caller.
        reader_cliente = command.ExecuteReader()
        ' Only the presence of a row matters; none of the selected columns are read.
        If reader_cliente.Read Then
            ExisteTabla = True
        Else
            ExisteTabla = False
        End If
        ' Closing the reader frees the shared connection for the next command that the upgrade
        ' sends through CONN.
        reader_cliente.Close()

    End Function

    ''' <summary>
    ''' Same lookup as ExisteTabla, but against INFORMATION_SCHEMA.COLUMNS, so it answers whether a
    ''' given column exists in a given table of the vdb schema.
    ''' </summary>
    Public Function ExisteColumna(ByVal unaTabla As String, ByVal unaColumna As String) As Boolean
        'Compruebo si existe la columna
        Dim command As OdbcCommand
        Dim reader_cliente As OdbcDataReader
        Dim strSQLcli As String

        ' Three positional markers: schema, table, then column. The Add calls below follow the
        ' same order.
        strSQLcli = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_SCHEMA = ? AND TABLE_NAME = ? and COLUMN_NAME=?  "
        command = New OdbcCommand(strSQLcli, CONN)
        command.Parameters.Add(New OdbcParameter("schema", If(vdb, "")))
        command.Parameters.Add(New OdbcParameter("tabla", If(unaTabla, "")))
        command.Parameters.Add(New OdbcParameter("columna", If(unaColumna, "")))
        reader_cliente = command.ExecuteReader()
        If reader_cliente.Read Then
            ExisteColumna = True
        Else
            ExisteColumna = False
        End If
        reader_cliente.Close()

    End Function

    ''' <summary>
    ''' Returns the String.Compare result so the caller can react. It starts the upgrade only in the
    ''' case where the program's version sorts after the database's.
    ''' </summary>
    Public Function VerificoVersion() As Integer

        Dim v As Integer
        ' The comparison works on text, character by character. For example, "3.0.2" against a
        ' stored "3.0.1" differs at the last character, and since 2 sorts after 1 the program
        ' counts as newer and the upgrade branch runs.
        v = String.Compare(vsistema_version, Version_Sistema_BD())

        Select Case v
            ' When the program is newer, the schema is brought forward before the result is
            ' returned.
            Case 1 ' Actualizar el Sistema
                Actualizo_Version_del_Sistema()
            ' When the database holds a newer version, nothing is done here; the -1 goes back to
            ' the caller.
            Case -1 'Mensaje de error
            Case 0 ' Todo Ok

        End Select
        ' The result is the comparison from before the upgrade, so even after a successful upgrade
        ' the caller still sees the value that triggered it.
        Return v

    End Function

    ''' <summary>
    ''' Each step below runs only when its marker column or table is missing, so a later run skips
    ''' work already applied. Every step catches its own errors, shows a message box, marks the
    ''' upgrade as failed and returns without rethrowing. A failing step therefore never stops the
    ''' steps after it or the view rebuild, but the version is stamped only when none failed, so the
    ''' next start tries again.
    ''' </summary>
    Private vfallo_actualizacion As Boolean
    ''' <summary>
    ''' Runs every schema step whose marker is missing, in a fixed order. It then rebuilds all
    ''' views, and stamps the version only if no step and no view rebuild set the failure flag.
    ''' </summary>
    Private Sub Actualizo_Version_del_Sistema()
        Dim hubo_cambio_tabla = False
        ' The flag is reset at the start, so a failure left over from an earlier call in the same
        ' session cannot block this run's version stamp.
        vfallo_actualizacion = False

        ' enc_remito has to come before ctic_def, because Agrego_Campo_TicDefault places ctic_def
        ' AFTER enc_remito.
        If ExisteColumna("config_tickets", "enc_remito") = False Then
            Agrego_Campo_EncRemito()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("config_tickets", "ctic_def") = False Then
            Agrego_Campo_TicDefault()
            hubo_cambio_tabla = True
        End If


        ' Agrego_Tabla_Version creates the version table with one seeded row, for databases that
        ' never had one.
        If ExisteTabla("version") = False Then
            Agrego_Tabla_Version()
            hubo_cambio_tabla = True
        End If

        ' This step adds conf_sistema.sys_transp and factura_cliente.clie_transport. Later steps
        ' place sys_remimg and clie_telefono2 AFTER those columns, so this step must stay ahead of
        ' them.
        If ExisteTabla("transportista") = False Then
            Agrego_Tabla_TRANSPORTISTA()
            hubo_cambio_tabla = True
        End If

        ' The marker is the cheques table. The same step also creates bancos, and both are
        ' committed together.
        If ExisteTabla("cheques") = False Then
            Agrego_Tabla_CHEQUES_BANCOS()
            hubo_cambio_tabla = True
        End If

        ' This step adds sys_remimg, which Agrego_Config_Factura_Cant_Items uses as its AFTER
        ' anchor further down.
        If ExisteTabla("productos_imagen") = False Then
            Agrego_Tabla_PRODUCTOS_IMAGEN()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("conf_seguridad", "seg_det_ven") = False Then
            Agrego_Campos_Seguridad_Detalle_Venta()
            hubo_cambio_tabla = True
        End If

        ' clie_telefono2 is placed AFTER clie_transport, which the transportista step above adds.
        If ExisteColumna("factura_cliente", "clie_telefono2") = False Then
            Agrego_Columna_Fact_Clie_Tel2()
            hubo_cambio_tabla = True
        End If

        ' Two columns are added in one step, but only sys_can_item_fa is checked, so the pair is
        ' treated as one unit.
        If ExisteColumna("conf_sistema", "sys_can_item_fa") = False Then
            Agrego_Config_Factura_Cant_Items()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("conf_com", "com_host_db") = False Then
            Agrego_Config_com_host_db()
            hubo_cambio_tabla = True
        End If

        ' actualizacion_remota must exist before the cat1 to cat3 step further down alters it.
        If ExisteTabla("actualizacion_remota") = False Then
            Agrego_Tabla_Actualizacion_Remota()
            hubo_cambio_tabla = True
        End If

        ' view_ventas_detalle reads p.envio_web, so this column must exist before ACTUALIZO_VISTAS
        ' runs.
        If ExisteColumna("productos", "envio_web") = False Then
            Agrego_Productos_envio_web()
            hubo_cambio_tabla = True
        End If

        ' Agrego_Tabla_SUBRUBROS already creates subrubros with a rubro_id column. On such a
        ' database the rubro_id check further down finds the column and skips its step.
        If ExisteTabla("subrubros") = False Then
            Agrego_Tabla_SUBRUBROS()
            hubo_cambio_tabla = True
        End If

        ' subrubros3 must exist before its cod_remoto column is added further down.
        If ExisteTabla("subrubros3") = False Then
            Agrego_Tabla_SUBRUBROS3()
            hubo_cambio_tabla = True
        End If

        ' subrubro_id and subrubro3_id are left-joined in view_productos, so both columns are
        ' needed before the views are rebuilt.
        If ExisteColumna("productos", "subrubro_id") = False Then
            Agrego_Productos_SUBRUBRO_ID()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("productos", "subrubro3_id") = False Then
            Agrego_Productos_SUBRUBRO3_ID()
            hubo_cambio_tabla = True
        End If

        ' This step only adds rubro_id to subrubros tables that do not already have it.
        If ExisteColumna("subrubros", "rubro_id") = False Then
            ResuevoBUG_SUbrubros_SUBRUBRO_ID()
            hubo_cambio_tabla = True
        End If

        ' This step alters rubros, subrubros and subrubros3, so it has to follow the two subrubro
        ' table steps above.
        If ExisteColumna("rubros", "cod_remoto") = False Then
            AGREGO_CAMPO_COD_REMOTO_EN_RUB_SUBRUB_CAT()
            hubo_cambio_tabla = True
        End If

        ' This step depends on actualizacion_remota, which the step at the marker check above
        ' creates when missing.
        If ExisteColumna("actualizacion_remota", "cat1") = False Then
            AGREGO_CAMPO_ACTUALIZACION_REMOTA_Categorias()
            hubo_cambio_tabla = True
        End If

        If ExisteTabla("import_rapipago") = False Then
            Agrego_Tabla_IMPORTACION_RAPIPAGO()
            hubo_cambio_tabla = True
        End If

        ' The marker is ven_est_def. The same step also adds ven_est_dev and ven_dias_cad.
        If ExisteColumna("conf_ventas", "ven_est_def") = False Then
            AGREGO_CAMPO_VENTAS_CONFIG_ESTADOS()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("factura", "devol_stock") = False Then
            AGREGO_CAMPO_FACTURA_hubo_devolucion_Stock()
            hubo_cambio_tabla = True
        End If
        'fecha_caduca
        If ExisteColumna("factura", "fecha_caduca") = False Then
            AGREGO_CAMPO_FACTURA_fecha_caduca()
            hubo_cambio_tabla = True
        End If

        ' conf_local has to exist before its negocio column is added two steps later.
        If ExisteTabla("conf_local") = False Then
            AGREGO_TABLA_CONF_LOCAL()
            hubo_cambio_tabla = True
        End If

        ' The marker is proc_blq. The same ALTER also adds cad_ult_act.
        If ExisteColumna("conf_sistema", "proc_blq") = False Then
            AGREGO_CAMPO_CONF_SISTEMA_proc_blq()
            hubo_cambio_tabla = True
        End If

        ' The same step also adds factura.negocio, which the sales views select.
        If ExisteColumna("conf_local", "negocio") = False Then
            AGREGO_CAMPO_CONF_LOCAL_negocio()
            hubo_cambio_tabla = True
        End If


        ' negocios must exist before the stock_env step and LISTA_PRECIOS_4 alter it further down.
        If ExisteTabla("negocios") = False Then
            AGREGO_TABLA_NEGOCIOS()
            hubo_cambio_tabla = True
        End If

        ' The marker is caja_ingresos.negocio, but the step adds negocio to six tables in separate
        ' statements.
        If ExisteColumna("caja_ingresos", "negocio") = False Then
            AGREGO_CAMPO_negocio_otrasTABLAS()
            hubo_cambio_tabla = True
        End If

        ' The marker is prod_prov. prod_color and prod_temporada come in the same ALTER.
        If ExisteColumna("productos_temp", "prod_prov") = False Then
            AGREGO_CAMPO_PRODUCTOS_TEMP_COLOR_PROV_ETC()
            hubo_cambio_tabla = True
        End If


        ' Besides creating tarjetas, this step adds factura.tarjeta, which the sales views select.
        If ExisteTabla("tarjetas") = False Then
            AGREGO_TABLA_TARJETAS()
            hubo_cambio_tabla = True
        End If
        If ExisteColumna("factura", "postnet") = False Then
            AGREGO_TABLA_FACTURAS_POSTNET()
            hubo_cambio_tabla = True
        End If
        ' combinado_efe is the marker. combinado_tar is added in the same ALTER.
        If ExisteColumna("factura", "combinado_efe") = False Then
            AGREGO_CAMPO_PARA_PAGO_COMBINADO()
            hubo_cambio_tabla = True
        End If
        If ExisteTabla("conf_afip") = False Then
            AGREGO_TABLA_CONF_AFIP()
            hubo_cambio_tabla = True
        End If

        ' factura_notas_credito must exist before the CAE step below, which adds cae, cae_venc and
        ' afip_error to it as well as to factura.
        If ExisteTabla("factura_notas_credito") = False Then
            AGREGO_TABLA_FACTURAS_NOTAS_DE_CREDITOS()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("conf_local", "form_factura") = False Then
            AGREGO_CAMPO_CONF_LOCAL_forma_factura()
            hubo_cambio_tabla = True
        End If

        ' The views select cae, cae_venc and afip_error from factura, so this step has to finish
        ' before they are rebuilt.
        If ExisteColumna("factura", "cae") = False Then
            AGREGO_TABLA_FACTURAS_CAE()
            hubo_cambio_tabla = True
        End If

        If ExisteTabla("productos_dep") = False Then
            AGREGO_TABLA_PRODUCTOS_DEP()
            hubo_cambio_tabla = True
        End If

        ' The marker is negocios.stock_env. The step adds stock_env and stock_rec to negocios,
        ' clientes and proveedores, which all feed view_destinatarios.
        If ExisteColumna("negocios", "stock_env") = False Then
            AGREGO_TABLA_NEG_CLI_PRO()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("conf_com", "logo") = False Then
            AGREGO_TABLA_CONF_COM_LOGO()
            hubo_cambio_tabla = True
        End If

        ' remito_bodega and remito_interno are selected by all three sales views.
        If ExisteColumna("factura", "remito_bodega") = False Then
            AGREGO_TABLA_FACTURA_REMITO_BODEGA()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("compras", "dep_id") = False Then
            AGREGO_TABLA_COMPRAS_DEPID()
            hubo_cambio_tabla = True
        End If

        If ExisteColumna("conf_sistema", "compra_prov_pre") = False Then
            AGREGO_CAMPO_CONF_SISTEMA_precios_compra_prov()
            hubo_cambio_tabla = True
        End If

        ' Besides prod_pre4 and prod_rent4, read by view_productos, this step adds
        ' negocios.act_remoto_negocio, which view_destinatarios reads as dir.
        If ExisteColumna("productos", "prod_pre4") = False Then
            LISTA_PRECIOS_4()
            hubo_cambio_tabla = True
        End If

        ' This step adds factura.estado_web, which view_ventas_detalle selects, so it must run
        ' before the views are rebuilt.
        If ExisteTabla("conf_remoto") = False Then
            CREO_TABLA_CONFIGURACION_REMOTA()
            hubo_cambio_tabla = True
        End If

        ' ACTUALIZO SIEMPRE LAS VISTAS
        ACTUALIZO_VISTAS()
        ' ACTUALIZO_VISTAS runs whatever happened above, and its own failure also sets the flag.
        ' So a failing view rebuild alone is enough to leave the version unstamped.
        If Not vfallo_actualizacion Then LIBRERIAS.Version_UPDATE()
    End Sub


    ''' <summary>
    ''' Drops and recreates the reporting views inside one transaction on CONN. The first failing
    ''' statement jumps to the Catch, so the views after it in this list are not created on that
    ''' run.
    ''' </summary>
    Private Sub ACTUALIZO_VISTAS()
        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN
        ' The transaction is opened on the shared connection. Every command must be enlisted in it
        ' through the Transaction property set below.
        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            ' Each view is dropped and then created, so its definition always matches the text in
            ' this routine, whatever shape it had before.
            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_ventas_detalle_img; "
            scc_cmd.ExecuteNonQuery()

            ' factura_detalle is joined with an inner join, so invoices without lines do not
            ' appear. Lines whose product, rubro, supplier or brand row is missing still appear,
            ' with nulls in those columns. productos_imagen has prod_id as its primary key, so
            ' each line gets at most one image row. com_id is the constant 1 on every row.
            scc_cmd.CommandText = "CREATE OR REPLACE ALGORITHM=UNDEFINED  SQL SECURITY DEFINER VIEW view_ventas_detalle_img AS select f.fact_id AS Numero,f.fact_fecha AS Fecha,f.fact_items AS Items,f.fact_envio AS FormaEnvio,f.fact_fpago AS FormaPago,f.fact_total AS Total,fc.clie_nomyape AS cliente,f.fact_responsable AS responsable,f.fact_vendedor AS vendedor,fd.prod_id AS prod_id,fd.prod_desc AS prod_desc,fd.prod_cant AS prod_cant,fd.prod_preciou AS prod_preciou,f.fact_estado AS fact_estado,fc.clie_localidad AS clie_localidad,fc.clie_iva AS clie_iva,fc.clie_telefono AS clie_telefono,fc.clie_direccion AS clie_direccion,f.fact_tipo AS fact_tipo,f.fact_vendedor AS fact_vendedor,f.fact_numero AS fact_numero,f.fact_obs AS fact_obs,fd.prod_preciou_sin_iva AS prod_preciou_sin_iva,fd.prod_iva_xcant AS prod_iva_xcant,f.fact_fecha_facturacion AS fact_fecha_facturacion,fc.clie_id AS clie_id,f.fiscal_total AS fiscal_total,f.fiscal_iva AS fiscal_iva,f.fiscal_numero AS fiscal_numero,f.nota_credito_nro AS nota_credito_nro,f.nota_credito_fecha AS nota_credito_fecha,r.descrip AS Rubro,fd.prod_precos AS prod_precos,pro.prov_razsoc AS prov_razsoc,m.descrip AS marca, clie_transport, imagen, clie_telefono2, fecha_caduca, negocio, postnet, tarjeta,fact_desc, cae,afip_error , cae_venc, 1 as com_id,fact_subtotal, origen, destino,remito_bodega,remito_interno                                                                                                                                                                                                               from ((((((factura f left join factura_cliente fc on((f.fact_id = fc.fact_id))) join factura_detalle fd on((f.fact_id = fd.fact_id))) LEFT join productos p on((fd.prod_id = p.prod_id))) LEFT join rubros r on((p.rubro_id = r.id))) LEFT join proveedores pro on((fd.prod_prov_id = pro.prov_id))) LEFT join marcas m on((m.id = p.marca_id))) LEFT JOIN productos_imagen pi ON p.prod_id=pi.prod_id;  "
            scc_cmd.ExecuteNonQuery()


            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_ventas_detalle; "
            scc_cmd.ExecuteNonQuery()

            ' This view has the same invoice-line shape without the image. It adds
            ' prod_cod_alternativo, envio_web, devol_stock, fact_editada and estado_web. Each of
            ' these columns comes from an earlier step, and if any is missing this CREATE fails
            ' and the rest of the rebuild is skipped.
            scc_cmd.CommandText = "CREATE OR REPLACE ALGORITHM=UNDEFINED  SQL SECURITY DEFINER VIEW view_ventas_detalle AS SELECT f.fact_id AS Numero,f.fact_fecha AS Fecha,f.fact_items AS Items,f.fact_envio AS FormaEnvio,f.fact_fpago AS FormaPago,f.fact_total AS Total,fc.clie_nomyape AS cliente,f.fact_responsable AS responsable,f.fact_vendedor AS vendedor,fd.prod_id AS prod_id,fd.prod_desc AS prod_desc,fd.prod_cant AS prod_cant,fd.prod_preciou AS prod_preciou,f.fact_estado AS fact_estado,fc.clie_localidad AS clie_localidad,fc.clie_iva AS clie_iva,fc.clie_telefono AS clie_telefono,fc.clie_direccion AS clie_direccion,f.fact_tipo AS fact_tipo,f.fact_vendedor AS fact_vendedor,f.fact_numero AS fact_numero,f.fact_obs AS fact_obs,fd.prod_preciou_sin_iva AS prod_preciou_sin_iva,fd.prod_iva_xcant AS prod_iva_xcant,f.fact_fecha_facturacion AS fact_fecha_facturacion,fc.clie_id AS clie_id,f.fiscal_total AS fiscal_total,f.fiscal_iva AS fiscal_iva,f.fiscal_numero AS fiscal_numero,r.descrip AS Rubro,fd.prod_precos AS prod_precos,pro.prov_razsoc AS prov_razsoc,m.descrip AS marca,fc.clie_transport AS clie_transport,fc.clie_telefono2 AS clie_telefono2,p.prod_cod_alternativo AS prod_cod_alternativo,p.envio_web AS envio_web,devol_stock,fecha_caduca,fact_editada, negocio, postnet, tarjeta,fact_desc, cae, cae_venc, afip_error, 1 as com_id ,fact_subtotal, origen, destino,remito_bodega,remito_interno ,estado_web                            from (((((((factura f left join factura_cliente fc on((f.fact_id = fc.fact_id))) join factura_detalle fd on((f.fact_id = fd.fact_id))) LEFT join productos p on((fd.prod_id = p.prod_id))) LEFT join rubros r on((p.rubro_id = r.id))) LEFT join proveedores pro on((fd.prod_prov_id = pro.prov_id))) LEFT join marcas m on((m.id = p.marca_id))))"
            scc_cmd.ExecuteNonQuery()

            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_stock_mov; "
            scc_cmd.ExecuteNonQuery()

            ' UNION ALL keeps rows that are equal in all five columns. For example, two sale lines
            ' with the same product, description, quantity and timestamp both count. Column names
            ' come from the first SELECT, and the purchase query fills CantComp by position, so
            ' the column order must match.
            scc_cmd.CommandText = "CREATE OR REPLACE ALGORITHM=UNDEFINED  SQL SECURITY DEFINER VIEW view_stock_mov AS SELECT prod_id, prod_desc, prod_cant as CantVend ,0 as CantComp, fact_fecha as fecha FROM factura_detalle fd INNER JOIN factura f ON (f.fact_id=fd.fact_id)  UNION ALL  SELECT prod_id, prod_descrip, 0, prod_cant, compra_fecha  FROM compras_det cd INNER JOIN compras c ON (c.compra_id=cd.compra_id);  "
            ' The view keeps sales and purchases as separate signed-free rows. For example, a
            ' product sold 3 and bought 10 gives the rows (CantVend 3, CantComp 0) and (0, 10). A
            ' query summing CantComp minus CantVend for that product gets 10 - 3 = 7.
            scc_cmd.ExecuteNonQuery()

            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_productos; "
            scc_cmd.ExecuteNonQuery()
            ' Supplier, rubro, brand, VAT type, size and colour are joined with inner joins, so a
            ' product missing any of those rows is left out. Subrubros are left-joined, so a
            ' product whose subrubro_id matches no row still appears, with null subrubro names.
            scc_cmd.CommandText = "CREATE OR REPLACE  ALGORITHM=UNDEFINED  SQL SECURITY DEFINER VIEW  view_productos AS select p.prod_id AS prod_id,p.prod_descrip AS prod_descrip,p.prod_prelis AS prod_prelis,p.prod_precos AS prod_precos,p.iva_id AS iva_id,p.prod_pre1 AS prod_pre1,p.prod_pre2 AS prod_pre2,p.prod_pre3 AS prod_pre3,p.prod_rent1 AS prod_rent1,p.prod_rent2 AS prod_rent2,p.prod_rent3 AS prod_rent3,p.prod_stock_act AS prod_stock_act,p.prod_stock_cri AS prod_stock_cri,p.prod_stock_ped AS prod_stock_ped,p.rubro_id AS rubro_id,p.marca_id AS marca_id,p.prod_cod_alternativo AS prod_cod_alternativo,p.prod_ubicacion AS prod_ubicacion,p.prod_cod_bulto AS prod_cod_bulto,p.prod_cant_bulto AS prod_cant_bulto,p.prov_id AS prov_id,p.prod_habilitado AS prod_habilitado,pp.prov_razsoc AS prov_razsoc,r.descrip AS rubro,m.descrip AS marca,i.descrip AS iva,p.prod_observaciones AS prod_observaciones,p.prod_alerta AS prod_alerta,i.valor AS iva_valor,p.prod_precio_manual AS prod_precio_manual,p.usar_rentabilidad AS usar_rentabilidad,p.fecha_alta AS fecha_alta,p.talle_id AS talle_id,t.descrip AS talle,col.descrip AS color,col.id AS color_id,p.envio_web AS envio_web,p.subrubro_id AS subrubro_id,sub.descrip AS subrubro_desc,sub3.descrip AS subrubro3_desc,p.subrubro3_id AS subrubro3_id, r.cod_remoto as codrem1, sub.cod_remoto as codrem2, sub3.cod_remoto as codrem3 ,prod_pre4,prod_rent4                      from ((((((((productos p join proveedores pp on((p.prov_id = pp.prov_id))) join rubros r on((p.rubro_id = r.id))) join marcas m on((p.marca_id = m.id))) join iva_tipo i on((p.iva_id = i.id))) join talles t on((p.talle_id = t.id))) join colores col on((p.color_id = col.id))) left join subrubros sub on((sub.id = p.subrubro_id))) left join subrubros3 sub3 on((sub3.id = p.subrubro3_id)));  "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_categorias; "
            scc_cmd.ExecuteNonQuery()
            ' The LEFT JOIN chain gives one row per third-level subrubro. For example, a rubro
            ' with 2 subrubros that each have 3 third-level entries yields 6 rows. A rubro with no
            ' subrubros still yields one row with null subrubro columns.
            scc_cmd.CommandText = "CREATE OR REPLACE  ALGORITHM=UNDEFINED  SQL SECURITY DEFINER VIEW  view_categorias AS SELECT r.id as rubro_id, r.descrip as rub_desc, sr.id as subrubro_id, sr.descrip as subrubro_desc, sr3.id as subrub3_id, sr3.descrip as subrub3_desc from rubros r LEFT JOIN subrubros sr ON r.id=sr.rubro_id LEFT JOIN subrubros3 sr3 ON sr3.subrubro_id=sr.id  "
            scc_cmd.ExecuteNonQuery()

            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_ventas; "
            scc_cmd.ExecuteNonQuery()
            ' Unlike the detail views, this one joins factura_cliente with an inner join, so an
            ' invoice without a client row does not appear here.
            scc_cmd.CommandText = "CREATE ALGORITHM=UNDEFINED SQL SECURITY DEFINER VIEW  view_ventas AS select f.fact_id AS Numero,f.fact_fecha AS Fecha,f.fact_items AS Items,f.fact_envio AS FormaEnvio,f.fact_fpago AS FormaPago,f.fact_total AS Total,fc.clie_nomyape AS cliente,f.fact_vendedor AS vendedor,f.fact_tipo AS fact_tipo,f.fact_estado AS fact_estado,f.fact_numero AS fact_numero,f.fact_obs AS fact_obs,f.fact_fecha_facturacion AS fact_fecha_facturacion,f.fiscal_total AS fiscal_total,f.fiscal_iva AS fiscal_iva,f.fiscal_numero AS fiscal_numero,f.nota_credito_nro AS nota_credito_nro,f.fact_costo AS fact_costo,fecha_caduca, fact_editada, devol_stock, negocio, postnet, tarjeta, cae,cae_venc, afip_error,fact_subtotal, origen, destino, remito_bodega,remito_interno                                          from (factura f join factura_cliente fc on((f.fact_id = fc.fact_id)));"
            scc_cmd.ExecuteNonQuery()


            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_destinatarios; "
            scc_cmd.ExecuteNonQuery()
            ' Cod joins each source's prefix to its id. For example, a prefix P and id 12 give
            ' P12. UNION removes rows that are identical across the three sources. Negocios and
            ' proveedores rows described as SIN ESPECIFICAR are excluded, and under latin1's
            ' default collation, which ignores case, that includes the seeded 'Sin Especificar'
            ' negocio. Clients are not filtered, and their locality comes from a LEFT JOIN, so a
            ' client without one still appears.
            scc_cmd.CommandText = "CREATE ALGORITHM=UNDEFINED SQL SECURITY DEFINER VIEW  view_destinatarios AS select concat(negocios.prefijo,negocios.id) AS Cod,negocios.descrip AS Descrip,negocios.prefijo AS prefijo,negocios.stock_env AS stock_env,negocios.stock_rec AS stock_rec,negocios.stock_cont AS stock_cont, act_remoto_negocio as dir, '' as loc from negocios where (negocios.descrip <> 'SIN ESPECIFICAR') union select concat(proveedores.prefijo,proveedores.prov_id) AS Cod,proveedores.prov_razsoc AS Descrip,proveedores.prefijo AS prefijo,proveedores.stock_env AS stock_env,proveedores.stock_rec AS stock_rec,proveedores.stock_cont AS stock_cont, prov_direccion as dir,  '' as loc from proveedores where (proveedores.prov_razsoc <> 'SIN ESPECIFICAR') union select concat(clientes.prefijo,clientes.clie_id) AS Cod,clientes.clie_nombres AS Descrip,clientes.prefijo AS prefijo,clientes.stock_env AS stock_env,clientes.stock_rec AS stock_rec,clientes.stock_cont AS stock_cont, clie_direccion as dir, l.descrip as loc from clientes  LEFT JOIN localidades l ON clientes.loc_id = l.id;"
            scc_cmd.ExecuteNonQuery()

            ' The commit is reached only after every view statement has succeeded.
            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                ' The rollback sits in its own Try, so an error while rolling back cannot escape
                ' and hide the message already shown.
                scc_tran.Rollback()
            Catch
            End Try
        End Try
    End Sub


    ''' <summary>
    ''' Runs its four statements without a transaction. The first failure skips the remaining
    ''' statements of this step, but the upgrade carries on with the rest.
    ''' </summary>
    Private Sub CREO_TABLA_CONFIGURACION_REMOTA()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            ' The column is NOT NULL with a default, so every existing product gets the default
            ' date at once.
            scc_cmd.CommandText = "ALTER TABLE productos ADD COLUMN fecha_ult_act DATETIME NOT NULL DEFAULT '2000-01-01';"
            scc_cmd.ExecuteNonQuery()

            scc_cmd.CommandText = "CREATE TABLE conf_remoto (conf_id INTEGER UNSIGNED NOT NULL AUTO_INCREMENT, conf_tipo VARCHAR(60), conf_host VARCHAR(245), conf_user VARCHAR(50), conf_pass VARCHAR(60), conf_bd VARCHAR(60), fec_ult_act DATETIME DEFAULT '2000-01-01' ,PRIMARY KEY (conf_id) ) ENGINE = InnoDB;"
            scc_cmd.ExecuteNonQuery()

            ' Seeds the single configuration row with id 1 and empty text, so later reads find one
            ' row to update instead of none.
            scc_cmd.CommandText = "INSERT INTO conf_remoto (conf_id,conf_tipo,conf_host,conf_user,conf_pass,conf_bd) VALUES (1,'','','','','');"
            scc_cmd.ExecuteNonQuery()


            ' Existing invoices get an empty estado_web through the NOT NULL default.
            ' view_ventas_detalle selects this column.
            scc_cmd.CommandText = "ALTER TABLE factura ADD COLUMN estado_web VARCHAR(45) NOT NULL DEFAULT '' COMMENT 'ENVIADO / VACIO';"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub


    ''' <summary>
    ''' Adds a fourth price list and two remote-update columns on negocios. These are separate
    ''' statements, so a failure stops the ones after it.
    ''' </summary>
    Private Sub LISTA_PRECIOS_4()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            ' Both new price columns are NOT NULL DEFAULT 0, so every existing product starts with
            ' a list-4 price and margin of 0.
            scc_cmd.CommandText = "ALTER TABLE productos ADD COLUMN prod_pre4 double NOT NULL DEFAULT 0 COMMENT 'Lista de Precio 4', ADD COLUMN prod_rent4 double NOT NULL DEFAULT 0 COMMENT 'Rentabilidad de Precio 4' ;"
            scc_cmd.ExecuteNonQuery()

            ' AFTER ven_lista3 requires that column to exist already in conf_ventas.
            scc_cmd.CommandText = "ALTER TABLE conf_ventas ADD COLUMN ven_lista4 VARCHAR(45) NOT NULL DEFAULT 'Lista 4' AFTER ven_lista3;"
            scc_cmd.ExecuteNonQuery()

            scc_cmd.CommandText = "ALTER TABLE negocios ADD COLUMN act_remoto INT(10) UNSIGNED NOT NULL DEFAULT 0 ;"
            scc_cmd.ExecuteNonQuery()
            ' view_destinatarios reads act_remoto_negocio as the dir column of negocios rows.
            scc_cmd.CommandText = "ALTER TABLE negocios ADD COLUMN act_remoto_negocio VARCHAR(60)  NOT NULL DEFAULT '' ;"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub


    ''' <summary>
    ''' Adds one conf_sistema flag column that starts at 0 for the existing configuration row.
    ''' </summary>
    Private Sub AGREGO_CAMPO_CONF_SISTEMA_precios_compra_prov()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE conf_sistema ADD COLUMN compra_prov_pre TINYINT(3) NOT NULL DEFAULT '0' COMMENT 'Actualiza Precios Compra Prov';"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' dep_id is added as text with default '0', so existing purchases all read '0'.
    ''' </summary>
    Private Sub AGREGO_TABLA_COMPRAS_DEPID()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "ALTER TABLE compras ADD COLUMN dep_id VARCHAR(45) DEFAULT '0';"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' Both remito columns come in one ALTER and default to empty text for existing invoices.
    ''' </summary>
    Private Sub AGREGO_TABLA_FACTURA_REMITO_BODEGA()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "ALTER TABLE factura ADD COLUMN remito_bodega VARCHAR(45) NOT NULL DEFAULT '', ADD COLUMN remito_interno VARCHAR(45) NOT NULL DEFAULT '' ;"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' The logo column is nullable, so existing company rows get no image until one is stored.
    ''' </summary>
    Private Sub AGREGO_TABLA_CONF_COM_LOGO()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "ALTER TABLE conf_com ADD COLUMN logo LONGBLOB ;"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' Adds the same two flag columns, defaulting to 0, to three tables. The three branches of
    ''' view_destinatarios each select stock_env and stock_rec.
    ''' </summary>
    Private Sub AGREGO_TABLA_NEG_CLI_PRO()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = " ALTER TABLE negocios ADD COLUMN stock_env INTEGER UNSIGNED NOT NULL DEFAULT 0 COMMENT 'Acepta Envio de Stock 1=SI', ADD COLUMN stock_rec INTEGER UNSIGNED NOT NULL DEFAULT 0 COMMENT 'Acepta Recepcion de Stock 1=SI'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = " ALTER TABLE clientes ADD COLUMN stock_env INTEGER UNSIGNED NOT NULL DEFAULT 0 COMMENT 'Acepta Envio de Stock 1=SI', ADD COLUMN stock_rec INTEGER UNSIGNED NOT NULL DEFAULT 0 COMMENT 'Acepta Recepcion de Stock 1=SI'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = " ALTER TABLE proveedores ADD COLUMN stock_env INTEGER UNSIGNED NOT NULL DEFAULT 0 COMMENT 'Acepta Envio de Stock 1=SI', ADD COLUMN stock_rec INTEGER UNSIGNED NOT NULL DEFAULT 0 COMMENT 'Acepta Recepcion de Stock 1=SI'; "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' The composite primary key allows exactly one stock row per product and dep_id pair. A second
    ''' insert for the same pair is rejected.
    ''' </summary>
    Private Sub AGREGO_TABLA_PRODUCTOS_DEP()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "CREATE TABLE  productos_dep (prod_id varchar(150) NOT NULL, dep_id int(10) unsigned NOT NULL, prod_stock_act double DEFAULT NULL, PRIMARY KEY (prod_id,dep_id) ) ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Stock de Productos por negocios';"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' The second ALTER needs factura_notas_credito, which is why the notes table step runs before
    ''' this one.
    ''' </summary>
    Private Sub AGREGO_TABLA_FACTURAS_CAE()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            ' Existing invoices get empty cae, cae_venc and afip_error through the NOT NULL
            ' defaults.
            scc_cmd.CommandText = " ALTER TABLE factura ADD COLUMN cae VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'CAE Afip Factura Electronica',  ADD COLUMN cae_venc VARCHAR(10) NOT NULL DEFAULT '' COMMENT 'Vencimiento CAE',                 ADD COLUMN afip_error VARCHAR(300) NOT NULL DEFAULT '' COMMENT 'Si se produjo error al guardar lo guardo'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = " ALTER TABLE factura_notas_credito ADD COLUMN cae VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'CAE Afip Factura Electronica',  ADD COLUMN cae_venc VARCHAR(10) NOT NULL DEFAULT '' COMMENT 'Vencimiento CAE',   ADD COLUMN afip_error VARCHAR(300) NOT NULL DEFAULT '' COMMENT 'Si se produjo error al guardar lo guardo'; "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' Existing conf_local rows take 'SIN FACTURA' as their form_factura value.
    ''' </summary>
    Private Sub AGREGO_CAMPO_CONF_LOCAL_forma_factura()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "ALTER TABLE conf_local ADD COLUMN form_factura VARCHAR(200) NOT NULL DEFAULT 'SIN FACTURA' COMMENT 'Forma de Factura 1-NA 2-PREIMP 3-CONTFIS 4-FELECTR'; "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub


    ''' <summary>
    ''' Creates a notes table whose columns follow factura's, with its own nc_id key. fact_id is not
    ''' unique, so several notes can point to one invoice.
    ''' </summary>
    Private Sub AGREGO_TABLA_FACTURAS_NOTAS_DE_CREDITOS()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "CREATE TABLE  factura_notas_credito ( nc_id int(10) unsigned NOT NULL AUTO_INCREMENT,  fact_id int(10) unsigned NOT NULL DEFAULT '0',  fact_fecha datetime DEFAULT NULL COMMENT 'Fecha de la factura',  fact_total double DEFAULT '0' COMMENT 'Total Facturado',  fact_subtotal double DEFAULT '0',  fact_items double DEFAULT '0' COMMENT 'Cantidad de Items en venta',  fact_desc double DEFAULT '0' COMMENT 'Total de descuento realizado',  fact_costo double DEFAULT '0' COMMENT 'Total de Costo en venta',  fact_iva double DEFAULT '0' COMMENT 'Total de IVA en venta',  fact_recargo double DEFAULT '0' COMMENT 'Total de recargo en venta', fact_ctacte double DEFAULT '0', fact_fpago varchar(50) DEFAULT NULL COMMENT 'Forma de Pago', fact_fpago_det varchar(45) DEFAULT '', fact_cuotas int(10) unsigned DEFAULT '0' COMMENT 'Cantidad de cuotas en pago', fact_envio varchar(50) DEFAULT 'Mostrador' COMMENT 'Mostrador o Envio a Domicilio',  fact_estado varchar(50) DEFAULT NULL COMMENT 'Finalizada / Consignacion',  fact_responsable varchar(45) DEFAULT NULL COMMENT 'Usuario que efectua venta', fact_fechamodifi timestamp NOT NULL DEFAULT CURRENT_TIMESTAMP COMMENT 'Fecha de modificacion',  fact_host varchar(50) DEFAULT NULL,  fact_tipo varchar(100) DEFAULT NULL COMMENT 'Tipo de Factura Remito, Presupuesto, Factura A',  fact_vendedor varchar(145) DEFAULT NULL,  fact_numero double DEFAULT NULL COMMENT 'Numero real de la factura se carga a mano',  fact_obs varchar(5000) DEFAULT NULL,  fact_fecha_facturacion datetime DEFAULT NULL, fiscal_total double DEFAULT NULL, fiscal_iva double DEFAULT NULL, fiscal_numero double DEFAULT NULL, nota_credito_nro varchar(45) DEFAULT NULL, nota_credito_fecha datetime DEFAULT NULL, comision_vendedor varchar(2) DEFAULT NULL, devol_stock varchar(2) NOT NULL DEFAULT 'NO' COMMENT 'Hubo devolucion de stock por ultimo cambio de estado', fecha_caduca date DEFAULT NULL, fact_editada varchar(2) NOT NULL DEFAULT 'NO' COMMENT 'El Pedido/Presup fue editado',  negocio varchar(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece la venta actual', medico varchar(100) DEFAULT NULL,  postnet varchar(100) DEFAULT NULL,  tarjeta varchar(150) DEFAULT NULL,  combinado_efe double DEFAULT '0',  combinado_tar double DEFAULT '0',  lista_precio varchar(50) DEFAULT '',  PRIMARY KEY (nc_id),  KEY idx_vend (fact_vendedor) USING BTREE,  KEY idx_fac_fec (fact_fecha) ) ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Facturacion NOTAS DE CREDITOS'; "

            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' Creates the conf_afip table with one seeded row and adds afip_mod_hab to conf_com. These are
    ''' three separate statements, so the seed row depends on the CREATE succeeding first.
    ''' </summary>
    Private Sub AGREGO_TABLA_CONF_AFIP()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "CREATE TABLE  conf_afip (afip_id int(10) unsigned NOT NULL AUTO_INCREMENT, afip_wsaa varchar(300) NOT NULL DEFAULT '', afip_wsfe varchar(300) NOT NULL DEFAULT '', afip_wspfd varchar(300) NOT NULL DEFAULT '',  afip_wspas varchar(200) NOT NULL DEFAULT '',   PRIMARY KEY (afip_id) ) ENGINE=InnoDB AUTO_INCREMENT=1 DEFAULT CHARSET=latin1; "
            scc_cmd.ExecuteNonQuery()
            ' Seeding id 1 gives later code one row to update; its text columns take their empty
            ' defaults.
            scc_cmd.CommandText = "INSERT INTO  conf_afip (afip_id) VALUES (1)"
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE conf_com ADD COLUMN afip_mod_hab VARCHAR(60);"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' Adds a nullable postnet column to factura.
    ''' </summary>
    Private Sub AGREGO_TABLA_FACTURAS_POSTNET()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = " ALTER TABLE factura ADD COLUMN postnet VARCHAR(100); "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' Both amount columns default to 0 for existing invoices.
    ''' </summary>
    Private Sub AGREGO_CAMPO_PARA_PAGO_COMBINADO()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = " ALTER TABLE factura ADD COLUMN combinado_efe DOUBLE DEFAULT 0, ADD COLUMN combinado_tar DOUBLE DEFAULT 0; "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub


    ''' <summary>
    ''' Creates tarjetas, seeds two rows, updates formas_pago and adds factura.tarjeta. If any
    ''' statement fails, the ones after it in this step are not run.
    ''' </summary>
    Private Sub AGREGO_TABLA_TARJETAS()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            ' AUTO_INCREMENT=1 on a new table makes the two inserts below receive ids 1 and 2.
            scc_cmd.CommandText = "CREATE TABLE  tarjetas (id int(10) unsigned NOT NULL AUTO_INCREMENT, descrip varchar(150) NOT NULL, PRIMARY KEY (id) ) ENGINE=InnoDB AUTO_INCREMENT=1 DEFAULT CHARSET=latin1 COMMENT='Tabla de TARJETAS'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = " INSERT INTO tarjetas (descrip) VALUES ('VISA')"
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = " INSERT INTO tarjetas (descrip) VALUES ('MASTERCARD')"
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "UPDATE formas_pago set en_uso='SI' where id=4 "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = " ALTER TABLE factura ADD COLUMN tarjeta VARCHAR(150); "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' Adds three nullable text columns to productos_temp in one ALTER.
    ''' </summary>
    Private Sub AGREGO_CAMPO_PRODUCTOS_TEMP_COLOR_PROV_ETC()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "ALTER TABLE productos_temp ADD COLUMN prod_prov VARCHAR(50), ADD COLUMN prod_color VARCHAR(50), ADD COLUMN prod_temporada VARCHAR(50)  ;"
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' Adds negocio to six tables, one ALTER each. The marker is the first table, so a failure
    ''' after it is not retried by the check on a later start.
    ''' </summary>
    Private Sub AGREGO_CAMPO_negocio_otrasTABLAS()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "ALTER TABLE caja_ingresos ADD COLUMN negocio VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece el HOST actual'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE caja_retiros ADD COLUMN negocio   VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece la venta actual'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE gastos ADD COLUMN negocio   VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece la venta actual'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE cuenta_corriente ADD COLUMN negocio   VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece la venta actual'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE cuenta_corriente_prov ADD COLUMN negocio   VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece la venta actual'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE caja ADD COLUMN negocio   VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece la venta actual'; "
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub


    ''' <summary>
    ''' The seed row gets id 1 on the new table. view_destinatarios excludes it by its description.
    ''' </summary>
    Private Sub AGREGO_TABLA_NEGOCIOS()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "CREATE TABLE  negocios (id int(10) unsigned NOT NULL AUTO_INCREMENT, descrip varchar(45) NOT NULL, talonario double NOT NULL DEFAULT '1', PRIMARY KEY (id) ) ENGINE=InnoDB AUTO_INCREMENT=1 DEFAULT CHARSET=latin1 COMMENT='Tabla de Negocios'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "INSERT INTO negocios (descrip) VALUES ('Sin Especificar');"
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' conf_local.negocio and factura.negocio are added in separate statements, and both default to
    ''' empty text.
    ''' </summary>
    Private Sub AGREGO_CAMPO_CONF_LOCAL_negocio()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN

            scc_cmd.CommandText = "ALTER TABLE conf_local ADD COLUMN negocio VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece el HOST actual'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE factura ADD COLUMN negocio   VARCHAR(100) NOT NULL DEFAULT '' COMMENT 'Negocio al cual pertenece la venta actual'; "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' proc_blq starts as 'NO'. cad_ult_act starts at a fixed past date, so the first comparison
    ''' against it treats everything as not yet processed.
    ''' </summary>
    Private Sub AGREGO_CAMPO_CONF_SISTEMA_proc_blq()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE conf_sistema ADD COLUMN proc_blq VARCHAR(2) NOT NULL DEFAULT 'NO' COMMENT 'Cuando se ejecuta el proceso, marca bloqueo, para no ejecutar 2 veces', ADD COLUMN cad_ult_act Date NOT NULL DEFAULT '2014-01-01'  COMMENT 'Fecha con ultima actualizacion de Caducados' ;"
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub
    ''' <summary>
    ''' host is the primary key, so the table holds at most one printer configuration row per host
    ''' name.
    ''' </summary>
    Private Sub AGREGO_TABLA_CONF_LOCAL()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "CREATE TABLE conf_local (host VARCHAR(100) NOT NULL,sys_impresora_factura_a VARCHAR(250),sys_impresora_factura_b VARCHAR(250),sys_impresora_remito VARCHAR(250),sys_impresora_fiscal VARCHAR(250), sys_impresora_fiscal_port VARCHAR(10) ,PRIMARY KEY (host) ) ENGINE = InnoDB COMMENT = 'Configuracion de Impresoras por Host';"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' fecha_caduca is nullable, while fact_editada defaults to 'NO' for existing invoices.
    ''' </summary>
    Private Sub AGREGO_CAMPO_FACTURA_fecha_caduca()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE factura ADD COLUMN fecha_caduca DATE, ADD COLUMN fact_editada VARCHAR(2) NOT NULL DEFAULT 'NO' COMMENT 'El Pedido/Presup fue editado'  ;"
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try

    End Sub

    ''' <summary>
    ''' Existing invoices read 'NO' in devol_stock through the NOT NULL default.
    ''' </summary>
    Private Sub AGREGO_CAMPO_FACTURA_hubo_devolucion_Stock()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE factura ADD COLUMN devol_stock VARCHAR(2) NOT NULL DEFAULT 'NO' COMMENT 'Hubo devolucion de stock por ultimo cambio de estado' ;"
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' Existing conf_ventas rows take the three defaults: 'Finalizado', 'Nunca' and 0.
    ''' </summary>
    Private Sub AGREGO_CAMPO_VENTAS_CONFIG_ESTADOS()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "  ALTER TABLE conf_ventas ADD COLUMN ven_est_def VARCHAR(50) NOT NULL DEFAULT 'Finalizado',ADD COLUMN ven_est_dev VARCHAR(50) NOT NULL DEFAULT 'Nunca', ADD COLUMN ven_dias_cad integer NOT NULL DEFAULT 0 ; "
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub


    ''' <summary>
    ''' Creates one table. The connection is assigned before the Try, and only the statement itself
    ''' is guarded.
    ''' </summary>
    Private Sub Agrego_Tabla_IMPORTACION_RAPIPAGO()

        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Try
            scc_cmd.CommandText = " CREATE TABLE  import_rapipago ( id int(10) unsigned NOT NULL AUTO_INCREMENT, cod varchar(1) NOT NULL, fecproc datetime NOT NULL, feccrea datetime NOT NULL,  identclie varchar(21) NOT NULL,  cliente varchar(145) NOT NULL,  moneda varchar(3) NOT NULL,  importe double NOT NULL DEFAULT '0',  terminal varchar(6) NOT NULL, fecpay datetime NOT NULL, hspay varchar(5) NOT NULL, secterm varchar(4) NOT NULL, barcode varchar(80) NOT NULL, reg_det_completo varchar(128) NOT NULL COMMENT 'Registro Detalle Completo', PRIMARY KEY (id) ) ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Importacion de Pagos de Rapipago';  "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' The three category columns default to text '0' on existing rows.
    ''' </summary>
    Private Sub AGREGO_CAMPO_ACTUALIZACION_REMOTA_Categorias()

        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "  ALTER TABLE actualizacion_remota ADD COLUMN cat1 VARCHAR(45)  NOT NULL DEFAULT '0',  ADD COLUMN cat2 VARCHAR(45)  NOT NULL DEFAULT '0' , ADD COLUMN cat3 VARCHAR(45)  NOT NULL DEFAULT '0'; "
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")


        End Try


    End Sub

    ''' <summary>
    ''' Adds cod_remoto to rubros, subrubros and subrubros3 inside a transaction. view_productos
    ''' later reads all three as codrem1 to codrem3.
    ''' </summary>
    Private Sub AGREGO_CAMPO_COD_REMOTO_EN_RUB_SUBRUB_CAT()

        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = " ALTER TABLE rubros ADD COLUMN cod_remoto VARCHAR(45) NOT NULL DEFAULT '0'  "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = " ALTER TABLE subrubros ADD COLUMN cod_remoto VARCHAR(45) NOT NULL DEFAULT '0' "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = " ALTER TABLE subrubros3 ADD COLUMN cod_remoto VARCHAR(45) NOT NULL DEFAULT '0' "
            scc_cmd.ExecuteNonQuery()


            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try


    End Sub


    ''' <summary>
    ''' Creates a notes table keyed by fact_id, which allows at most one row per invoice.
    ''' </summary>
    Private Sub Agrego_Tabla_FACTURA_NOTA_CREDITO()
        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = " CREATE TABLE factura_nota_credito (fact_id DOUBLE NOT NULL, fecha_gen DATETIME NOT NULL, monto VARCHAR(45) NOT NULL , autoriza VARCHAR(45) NOT NULL, PRIMARY KEY (fact_id) ) ENGINE = InnoDB COMMENT = 'Notas de Credito sobre facturas'; "
            scc_cmd.ExecuteNonQuery()


            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try


    End Sub
    ''' <summary>
    ''' Here rubro_id is nullable with default 0, so existing subrubros rows read 0. Tables built by
    ''' Agrego_Tabla_SUBRUBROS already have the column as NOT NULL and never reach this step.
    ''' </summary>
    Private Sub ResuevoBUG_SUbrubros_SUBRUBRO_ID()
        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = " ALTER TABLE subrubros ADD COLUMN rubro_id INTEGER UNSIGNED DEFAULT 0 ; "
            scc_cmd.ExecuteNonQuery()


            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try


    End Sub

    ''' <summary>
    ''' Existing products get subrubro3_id 0. Since AUTO_INCREMENT ids start at 1, no row matches 0,
    ''' so the LEFT JOIN in view_productos returns null names for them.
    ''' </summary>
    Private Sub Agrego_Productos_SUBRUBRO3_ID()
        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = " ALTER TABLE productos ADD COLUMN subrubro3_id INTEGER UNSIGNED DEFAULT 0 ; "
            scc_cmd.ExecuteNonQuery()


            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try


    End Sub
    ''' <summary>
    ''' Existing products get subrubro_id 0, which, as with subrubro3_id, matches no subrubros row
    ''' in view_productos.
    ''' </summary>
    Private Sub Agrego_Productos_SUBRUBRO_ID()
        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = " ALTER TABLE productos ADD COLUMN subrubro_id INTEGER UNSIGNED DEFAULT 0 ; "
            scc_cmd.ExecuteNonQuery()


            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try


    End Sub
    ''' <summary>
    ''' Each third-level row stores the subrubro_id it belongs to, which view_categorias joins on.
    ''' </summary>
    Private Sub Agrego_Tabla_SUBRUBROS3()
        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = "CREATE TABLE  subrubros3 ( id int(10) unsigned NOT NULL AUTO_INCREMENT, descrip varchar(150) NOT NULL, subrubro_id int(10) unsigned NOT NULL,   PRIMARY KEY (id) ) ENGINE=InnoDB AUTO_INCREMENT=6 DEFAULT CHARSET=latin1 COMMENT='Tabla de SubRubros 3ero';"
            scc_cmd.ExecuteNonQuery()


            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try


    End Sub

    ''' <summary>
    ''' Along with creating subrubros, this step widens logs.log_tipo. That change runs only on the
    ''' start where subrubros is missing.
    ''' </summary>
    Private Sub Agrego_Tabla_SUBRUBROS()
        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = " CREATE TABLE subrubros (id INTEGER UNSIGNED NOT NULL AUTO_INCREMENT, descrip VARCHAR(150) NOT NULL, rubro_id int(10) unsigned NOT NULL, PRIMARY KEY (id) ) ENGINE = InnoDB COMMENT = 'Tabla de SubRubros'; "
            scc_cmd.ExecuteNonQuery()

            scc_cmd.CommandText = " ALTER TABLE logs MODIFY COLUMN log_tipo VARCHAR(200) CHARACTER SET latin1 COLLATE latin1_swedish_ci DEFAULT NULL; "
            scc_cmd.ExecuteNonQuery()


            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try


    End Sub
    ''' <summary>
    ''' Existing products read 'NO' in envio_web.
    ''' </summary>
    Private Sub Agrego_Productos_envio_web()
        Dim scc_cmd As New OdbcCommand
        Try

            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE productos ADD COLUMN envio_web VARCHAR(2) NOT NULL DEFAULT 'NO'  "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")

        End Try

    End Sub

    ''' <summary>
    ''' prod_id is the primary key, so each product has at most one pending row. fecha is refreshed
    ''' automatically on every update of that row.
    ''' </summary>
    Private Sub Agrego_Tabla_Actualizacion_Remota()
        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = " CREATE TABLE  actualizacion_remota (prod_id varchar(150) NOT NULL, prod_desc varchar(500) NOT NULL, prod_pre1 double DEFAULT NULL, prod_cant double DEFAULT NULL, tipo_act varchar(45) DEFAULT NULL COMMENT 'INSERT / UPDATE / DELETE',   fecha timestamp NOT NULL DEFAULT CURRENT_TIMESTAMP ON UPDATE CURRENT_TIMESTAMP,   cod_alt varchar(150) DEFAULT NULL,   PRIMARY KEY (prod_id) ) ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Actualizacion con osCommerce'; "
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
        End Try
    End Sub

    ''' <summary>
    ''' Adds com_host_db, with empty text on existing conf_com rows.
    ''' </summary>
    Private Sub Agrego_Config_com_host_db()
        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE conf_com ADD COLUMN com_host_db VARCHAR(50) NOT NULL DEFAULT ''  "
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The two ALTERs must run in this order, because sys_can_item_fb is placed AFTER
    ''' sys_can_item_fa.
    ''' </summary>
    Private Sub Agrego_Config_Factura_Cant_Items()
        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE conf_sistema ADD COLUMN sys_can_item_fa TINYINT(3) NOT NULL DEFAULT '0' AFTER sys_remimg;  "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE conf_sistema ADD COLUMN sys_can_item_fb TINYINT(3) NOT NULL DEFAULT '0' AFTER sys_can_item_fa;  "
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The column is placed AFTER clie_transport, which the transportista step adds earlier in the
    ''' upgrade.
    ''' </summary>
    Private Sub Agrego_Columna_Fact_Clie_Tel2()
        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE factura_cliente ADD COLUMN clie_telefono2 VARCHAR(145) AFTER clie_transport; "
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The three columns are chained with AFTER clauses, so each one needs the column before it in
    ''' the same ALTER.
    ''' </summary>
    Private Sub Agrego_Campos_Seguridad_Detalle_Venta()
        Dim scc_cmd As New OdbcCommand
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE conf_seguridad ADD COLUMN seg_det_ven TINYINT(1) UNSIGNED DEFAULT 0 AFTER seg_imp_ven, ADD COLUMN seg_det_enc TINYINT(1) UNSIGNED DEFAULT 0 AFTER seg_det_ven, ADD COLUMN seg_det_adm TINYINT(1) UNSIGNED DEFAULT 0 AFTER seg_det_enc;"
            scc_cmd.ExecuteNonQuery()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Creates productos_imagen, adds sys_remimg and builds an early view_ventas_detalle_img.
    ''' ACTUALIZO_VISTAS replaces that view at the end of the same run.
    ''' </summary>
    Private Sub Agrego_Tabla_PRODUCTOS_IMAGEN()

        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = "CREATE TABLE  productos_imagen ( prod_id varchar(200) NOT NULL, imagen longblob, fecha timestamp NOT NULL DEFAULT CURRENT_TIMESTAMP ON UPDATE CURRENT_TIMESTAMP, PRIMARY KEY (prod_id), KEY idx_pro_img (prod_id) ) ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Imagenes de Productos';"
            scc_cmd.ExecuteNonQuery()
            ' sys_remimg goes AFTER sys_transp, which the transportista step adds first.
            scc_cmd.CommandText = "ALTER TABLE conf_sistema ADD COLUMN sys_remimg TINYINT(3) NOT NULL DEFAULT '0' AFTER sys_transp;  "
            scc_cmd.ExecuteNonQuery()

            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_ventas_detalle_img; "
            scc_cmd.ExecuteNonQuery()

            scc_cmd.CommandText = "CREATE OR REPLACE ALGORITHM=UNDEFINED  SQL SECURITY DEFINER VIEW view_ventas_detalle_img AS select f.fact_id AS Numero,f.fact_fecha AS Fecha,f.fact_items AS Items,f.fact_envio AS FormaEnvio,f.fact_fpago AS FormaPago,f.fact_total AS Total,fc.clie_nomyape AS cliente,f.fact_responsable AS responsable,f.fact_vendedor AS vendedor,fd.prod_id AS prod_id,fd.prod_desc AS prod_desc,fd.prod_cant AS prod_cant,fd.prod_preciou AS prod_preciou,f.fact_estado AS fact_estado,fc.clie_localidad AS clie_localidad,fc.clie_iva AS clie_iva,fc.clie_telefono AS clie_telefono,fc.clie_direccion AS clie_direccion,f.fact_tipo AS fact_tipo,f.fact_vendedor AS fact_vendedor,f.fact_numero AS fact_numero,f.fact_obs AS fact_obs,fd.prod_preciou_sin_iva AS prod_preciou_sin_iva,fd.prod_iva_xcant AS prod_iva_xcant,f.fact_fecha_facturacion AS fact_fecha_facturacion,fc.clie_id AS clie_id,f.fiscal_total AS fiscal_total,f.fiscal_iva AS fiscal_iva,f.fiscal_numero AS fiscal_numero,f.nota_credito_nro AS nota_credito_nro,f.nota_credito_fecha AS nota_credito_fecha,r.descrip AS Rubro,fd.prod_precos AS prod_precos,pro.prov_razsoc AS prov_razsoc,m.descrip AS marca, clie_transport, imagen, clie_telefono2 from ((((((factura f left join factura_cliente fc on((f.fact_id = fc.fact_id))) join factura_detalle fd on((f.fact_id = fd.fact_id))) join productos p on((fd.prod_id = p.prod_id))) join rubros r on((p.rubro_id = r.id))) join proveedores pro on((fd.prod_prov_id = pro.prov_id))) join marcas m on((m.id = p.marca_id))) LEFT JOIN productos_imagen pi ON p.prod_id=pi.prod_id;  "
            scc_cmd.ExecuteNonQuery()

            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Creates bancos with one seeded row, then cheques, in one transaction.
    ''' </summary>
    Private Sub Agrego_Tabla_CHEQUES_BANCOS()

        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = "CREATE TABLE  bancos (id int(10) unsigned NOT NULL AUTO_INCREMENT, descrip varchar(245) NOT NULL,  PRIMARY KEY (id) ) ENGINE=InnoDB AUTO_INCREMENT=1 DEFAULT CHARSET=latin1 COMMENT='Tabla Bancos';"
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "INSERT INTO bancos (descrip) VALUES ('BBVA Banco Frances');"
            scc_cmd.ExecuteNonQuery()
            ' New cheques start with estado 'Inicial' through the NOT NULL default.
            scc_cmd.CommandText = "CREATE TABLE cheques (cheque_id INTEGER UNSIGNED NOT NULL AUTO_INCREMENT, cheque_nro VARCHAR(45), banco_id INTEGER UNSIGNED, fecha_emi DATETIME, fecha_cob DATETIME,  cheque_dest VARCHAR(200), cheque_imp DOUBLE, cheque_obs VARCHAR(500),estado varchar(100) NOT NULL DEFAULT 'Inicial',  PRIMARY KEY (cheque_id) ) ENGINE = InnoDB COMMENT = 'Tabla de Cheques';"
            scc_cmd.ExecuteNonQuery()
            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Adds the transport table and three columns, and rebuilds view_clientes and
    ''' view_ventas_detalle. ACTUALIZO_VISTAS later replaces view_ventas_detalle but does not touch
    ''' view_clientes.
    ''' </summary>
    Private Sub Agrego_Tabla_TRANSPORTISTA()

        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran

            scc_cmd.CommandText = "CREATE TABLE  transportista (id int(10) unsigned NOT NULL AUTO_INCREMENT, nomyape varchar(160) DEFAULT NULL, documento varchar(160)  DEFAULT '',  activo varchar(2) DEFAULT 'SI', PRIMARY KEY (id) ) ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Transportistas'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE conf_sistema ADD COLUMN sys_transp TINYINT(3) NOT NULL DEFAULT '0' AFTER sys_talles;  "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE clientes ADD COLUMN transp_des varchar(160) NOT NULL DEFAULT '' AFTER clie_cp;  "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "ALTER TABLE factura_cliente ADD COLUMN clie_transport VARCHAR(160) AFTER clie_tipo_doc;  "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_clientes; "
            scc_cmd.ExecuteNonQuery()
            ' The view calls the database function f_cliente_deuda for each client, so that
            ' function must already exist or this CREATE fails.
            scc_cmd.CommandText = "CREATE OR REPLACE ALGORITHM=UNDEFINED  SQL SECURITY DEFINER VIEW view_clientes AS select c.clie_id AS clie_id,c.clie_nombres AS clie_nombres,c.clie_direccion AS clie_direccion,c.clie_telefono AS clie_telefono,c.clie_mail AS clie_mail,c.clie_obs AS clie_obs,c.clie_habilitado AS clie_habilitado,c.clie_iva AS clie_iva,c.clie_lista_precio AS clie_lista_precio,c.clie_cuit AS clie_cuit,l.descrip AS localidad,v.nomyape AS vendedor,f_cliente_deuda(c.clie_id) AS SaldoClie, transp_des from ((clientes c left join localidades l on((c.loc_id = l.id))) left join vendedores v on((c.clie_vendedor = v.id)));  "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "DROP VIEW IF EXISTS view_ventas_detalle; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "CREATE OR REPLACE ALGORITHM=UNDEFINED  SQL SECURITY DEFINER VIEW view_ventas_detalle AS select f.fact_id AS Numero,f.fact_fecha AS Fecha,f.fact_items AS Items,f.fact_envio AS FormaEnvio,f.fact_fpago AS FormaPago,f.fact_total AS Total,fc.clie_nomyape AS cliente,f.fact_responsable AS responsable,f.fact_vendedor AS vendedor,fd.prod_id AS prod_id,fd.prod_desc AS prod_desc,fd.prod_cant AS prod_cant,fd.prod_preciou AS prod_preciou,f.fact_estado AS fact_estado,fc.clie_localidad AS clie_localidad,fc.clie_iva AS clie_iva,fc.clie_telefono AS clie_telefono,fc.clie_direccion AS clie_direccion,f.fact_tipo AS fact_tipo,f.fact_vendedor AS fact_vendedor,f.fact_numero AS fact_numero,f.fact_obs AS fact_obs,fd.prod_preciou_sin_iva AS prod_preciou_sin_iva,fd.prod_iva_xcant AS prod_iva_xcant,f.fact_fecha_facturacion AS fact_fecha_facturacion,fc.clie_id AS clie_id,f.fiscal_total AS fiscal_total,f.fiscal_iva AS fiscal_iva,f.fiscal_numero AS fiscal_numero,f.nota_credito_nro AS nota_credito_nro,f.nota_credito_fecha AS nota_credito_fecha,r.descrip AS Rubro,fd.prod_precos AS prod_precos,pro.prov_razsoc AS prov_razsoc,m.descrip AS marca, clie_transport, clie_telefono2                                    from ((((((factura f left join factura_cliente fc on((f.fact_id = fc.fact_id))) join factura_detalle fd on((f.fact_id = fd.fact_id))) join productos p on((fd.prod_id = p.prod_id))) join rubros r on((p.rubro_id = r.id))) join proveedores pro on((fd.prod_prov_id = pro.prov_id))) join marcas m on((m.id = p.marca_id)));  "
            scc_cmd.ExecuteNonQuery()
            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Creates the version table with a single seeded row.
    ''' </summary>
    Private Sub Agrego_Tabla_Version()

        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN

        Dim scc_tran As OdbcTransaction = CONN.BeginTransaction()
        Try
            scc_cmd.Connection = CONN
            scc_cmd.Transaction = scc_tran
            ' version is the primary key, so each distinct version string can appear only once.
            scc_cmd.CommandText = "CREATE TABLE  version (version varchar(10) NOT NULL DEFAULT '2.0.2',  PRIMARY KEY (version) ) ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Version del Sistema'; "
            scc_cmd.ExecuteNonQuery()
            scc_cmd.CommandText = "Insert into version(version) values('2.0.2') "
            scc_cmd.ExecuteNonQuery()
            scc_tran.Commit()
        Catch ex As Exception
            vfallo_actualizacion = True
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                scc_tran.Rollback()
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' enc_remito is placed AFTER ctic_imp_eti, and existing rows take 'R'.
    ''' </summary>
    Private Sub Agrego_Campo_EncRemito()
        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN
        Try
            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE config_tickets ADD COLUMN enc_remito VARCHAR(100) NOT NULL DEFAULT 'R' AFTER ctic_imp_eti; "
            scc_cmd.ExecuteNonQuery()

        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")

        End Try
    End Sub

    ''' <summary>
    ''' ctic_def is placed AFTER enc_remito, which the step above adds. Existing rows take empty
    ''' text.
    ''' </summary>
    Private Sub Agrego_Campo_TicDefault()

        Dim scc_cmd As New OdbcCommand
        scc_cmd.Connection = CONN
        Try


            scc_cmd.Connection = CONN
            scc_cmd.CommandText = "ALTER TABLE config_tickets ADD COLUMN ctic_def VARCHAR(150) NOT NULL DEFAULT '' AFTER enc_remito; "
            scc_cmd.ExecuteNonQuery()


        Catch ex As Exception
            vfallo_actualizacion = True

            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")

        End Try
    End Sub

End Module
