' Records fiscal documents for an existing sale in the factura tables over the shared ODBC
' connection in class_ConexionODBC.CONN, and reloads the latest AFIP access data into
' inicioCentral. Guardo_Nota_de_Credito copies a factura row and the rows of a grid into the
' credit-note tables. Guardo_Datos_de_Factura writes the fiscal fields back onto the factura row
' itself. Both writers open a transaction on that connection, commit it, and only then run their
' logging and follow-up calls. Tiene_Nota_Credito lets callers check whether a credit note already
' exists for a sale.
Imports System.Data.OleDb
Imports Microsoft.Data.Odbc
Module LIBRERIAS_NOTA_CREDITO

    ''' <summary>
    ''' Builds the credit-note header from the stored factura row, adds one detail row per grid
    ''' line, and writes a history entry, all inside one transaction so a failure part way rolls
    ''' back every insert.
    ''' </summary>
    Public Sub Guardo_Nota_de_Credito(ByVal vFactID As Double, ByVal vTotalNC As Double, ByVal vTotalIvaNC As Double, ByVal vNumeroFiscal As Double, ByVal vNCTipo As String, ByVal unaGrilla As DataGridView, ByVal vCAE As String, ByVal vCaeVenc As String, ByVal vCodigoAfip As String)

        Dim oCmd As New OdbcCommand

        Dim miTransac As OdbcTransaction

        Dim vProvID As Double

        Dim SQL_insert As String = ""
        Dim SQL_insert_det As String = ""

        ' The transaction is started before the Try, so an error from BeginTransaction is not
        ' caught here and never reaches the MsgBox below.
        miTransac = class_ConexionODBC.CONN.BeginTransaction       '(II) comienzo de transaccion para asegurar el guardado en todas las tablas involucradas.

        Try

            oCmd.Connection = class_ConexionODBC.CONN
            oCmd.Transaction = miTransac


            ' INSERT ... SELECT copies every column of the factura row with the given fact_id.
            ' Only fact_tipo, the billing timestamp, the fiscal totals and number, the CAE data,
            ' the point of sale and codigo_afip are replaced by new values. If no factura row
            ' matches, no header is inserted, but the detail and history inserts still run.
            SQL_insert = "INSERT INTO factura_notas_credito (fact_id, fact_fecha,fact_total,fact_subtotal,fact_items,fact_desc,fact_costo,fact_iva,fact_recargo, fact_ctacte,fact_fpago,fact_fpago_det,fact_cuotas,fact_envio,fact_estado,fact_responsable,fact_fechamodifi,fact_host, fact_tipo, fact_vendedor,fact_numero, fact_obs, fact_fecha_facturacion, fiscal_total, fiscal_iva, fiscal_numero, nota_credito_nro, nota_credito_fecha, comision_vendedor, devol_stock, fecha_caduca, fact_editada, negocio,  postnet, tarjeta,combinado_efe,combinado_tar, cae, cae_venc, pto_venta, iva21, iva10, iva0, iva27, codigo_afip) " & _
                           " select fact_id, fact_fecha,fact_total,fact_subtotal,fact_items,fact_desc,fact_costo,fact_iva,fact_recargo, fact_ctacte,fact_fpago,fact_fpago_det,fact_cuotas,fact_envio,fact_estado,fact_responsable,fact_fechamodifi,fact_host, ?, fact_vendedor,fact_numero, fact_obs, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', ?, ?, ?, nota_credito_nro, nota_credito_fecha, comision_vendedor, devol_stock, fecha_caduca, fact_editada, negocio,  postnet, tarjeta,combinado_efe,combinado_tar, ?, ?, ?, iva21, iva10, iva0, iva27, ? from factura WHERE fact_id= ? "
            oCmd.CommandText = SQL_insert
            ' ODBC binds the ? markers by position, not by name, so the Add calls must stay in the
            ' same order as the markers in SQL_insert.
            oCmd.Parameters.Clear()
            oCmd.Parameters.Add(New OdbcParameter("@fact_tipo", vNCTipo))
            ' The credit note stores negated totals. For example, vTotalNC = 1500 and vTotalIvaNC
            ' = 260.33 are passed to Convertir as -1500 and -260.33.
            oCmd.Parameters.Add(New OdbcParameter("@fiscal_total", Convertir(vTotalNC * -1)))
            oCmd.Parameters.Add(New OdbcParameter("@fiscal_iva", Convertir(vTotalIvaNC * -1)))
            oCmd.Parameters.Add(New OdbcParameter("@fiscal_numero", CStr(vNumeroFiscal)))
            oCmd.Parameters.Add(New OdbcParameter("@cae", vCAE))
            oCmd.Parameters.Add(New OdbcParameter("@cae_venc", vCaeVenc))
            oCmd.Parameters.Add(New OdbcParameter("@pto_venta", CStr(inicioCentral.vWSDL_PTO_VTA)))
            oCmd.Parameters.Add(New OdbcParameter("@codigo_afip", vCodigoAfip))
            oCmd.Parameters.Add(New OdbcParameter("@fact_id", CStr(vFactID)))
            oCmd.ExecuteNonQuery()

            ' Each grid row becomes one detail row under the same fact_id as the original sale. An
            ' empty grid leaves the header with no details.
            For i = 0 To unaGrilla.Rows.Count - 1

                ' The supplier lookup is passed the open transaction so that it runs on the same
                ' connection while the transaction is active.
                vProvID = Recupero_PROVEEDOR_ID_PRODUCTO(unaGrilla.Item(0, i).Value, miTransac)

                SQL_insert_det = "INSERT INTO factura_notas_credito_det (fact_id, prod_id, prod_desc,prod_cant,prod_preciou,prod_preciou_sin_iva,prod_iva_xcant,prod_prov_id, prod_precos) " & _
                                  "  VALUES(?, ?, ?, ?, ?, ?, ?, ?, ?) "
                oCmd.CommandText = SQL_insert_det
                oCmd.Parameters.Clear()
                oCmd.Parameters.Add(New OdbcParameter("@fact_id", CStr(vFactID)))
                oCmd.Parameters.Add(New OdbcParameter("@prod_id", CStr(unaGrilla.Item(0, i).Value)))
                oCmd.Parameters.Add(New OdbcParameter("@prod_desc", CStr(unaGrilla.Item(1, i).Value)))
                oCmd.Parameters.Add(New OdbcParameter("@prod_cant", Convertir(unaGrilla.Item(2, i).Value)))
                oCmd.Parameters.Add(New OdbcParameter("@prod_preciou", Convertir(unaGrilla.Item(3, i).Value)))
                ' Grid columns are not read in order. Column 6 feeds prod_preciou_sin_iva, column
                ' 5 feeds prod_iva_xcant, column 7 feeds prod_precos, and column 4 is not read.
                oCmd.Parameters.Add(New OdbcParameter("@prod_preciou_sin_iva", Convertir(unaGrilla.Item(6, i).Value)))
                oCmd.Parameters.Add(New OdbcParameter("@prod_iva_xcant", Convertir(unaGrilla.Item(5, i).Value)))
                oCmd.Parameters.Add(New OdbcParameter("@prod_prov_id", CStr(vProvID)))
                oCmd.Parameters.Add(New OdbcParameter("@prod_precos", Convertir(unaGrilla.Item(7, i).Value)))
                oCmd.ExecuteNonQuery()

            Next

            ' The same text is used both for the factura_hist row and for the event log written
            ' after the commit.
            Dim vDetalleLogAccion As String = "Impresion de " & vNCTipo & " | Nro Factura: " & vNumeroFiscal.ToString & " | Fecha: " & Format(Now, "dd/MM/yyyy").ToString & " | Importe $ " & vTotalNC.ToString & "  | IVA " & vTotalIvaNC.ToString
            oCmd.Parameters.Clear()
            oCmd.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " & _
                               " VALUES(?, ?, ?)"
            oCmd.Parameters.Add(New OdbcParameter("@fact_id", CStr(vFactID)))
            oCmd.Parameters.Add(New OdbcParameter("@hst_user", vclass_login.NombreUsuario))
            oCmd.Parameters.Add(New OdbcParameter("@hst_accion", vDetalleLogAccion))
            oCmd.ExecuteNonQuery()

            'AQUI SE COMPLETO TODA LA GRABACION DEL PAGO.
            miTransac.Commit()

            ' Stock is returned only after the commit, so it is not part of the transaction. If it
            ' throws, execution reaches the Catch, where the committed transaction can no longer
            ' be rolled back and the Rollback error is swallowed.
            If inicioCentral.ven_est_dev = "Nota de Credito" Then
                Dim vVenta As New VENTAS_Class(0)
                vVenta.buscarUnaVenta(vFactID)
                vVenta.Devolucion_Stock(vNCTipo)
            End If


            class_ConexionODBC.CargoEventoLogQuery("Impresion de " & vNCTipo, vDetalleLogAccion, SQL_insert)

        Catch err As Exception
            'SI HUBO ALGUN ERROR MUESTRO EL MOTIVO.
            Call MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & err.Message, MsgBoxStyle.Critical, "ATENCION")
            'Y LO MAS IMPORTANTE, DESHAGO LOS POSIBLES CAMBIOS YA REALIZADOS EN LA BASE ANTES DE SEGUIR...
            Try
                ' Rollback is wrapped in its own empty Try so that a failing rollback does not
                ' raise a second error after the message has been shown.
                miTransac.Rollback()
            Catch : End Try
        End Try

    End Sub

    ''' <summary>
    ''' Returns the fact_tipo of the first credit note found for the sale, or an empty string when
    ''' none exists. Callers can use the empty string to tell that no credit note has been issued.
    ''' </summary>
    Public Function Tiene_Nota_Credito(ByVal vVenta_ID As Double) As String

        Dim oCmd As OdbcCommand
        Dim oRs As OdbcDataReader
        Dim consulta As String


        ' The id is concatenated into the SQL text as a quoted literal, not passed as a parameter.
        consulta = "SELECT fact_tipo FROM factura_notas_credito WHERE fact_id ='" & vVenta_ID & "' "

        oCmd = New OdbcCommand(consulta, class_ConexionODBC.CONN)
        oRs = oCmd.ExecuteReader

        ' Only the first matching row is read, so if a sale has several credit notes, just one
        ' type is returned.
        If oRs.Read Then

            Tiene_Nota_Credito = oRs.GetString(0)

        Else

            Tiene_Nota_Credito = ""

        End If

        oRs.Close()


    End Function

    ''' <summary>
    ''' Stamps the fiscal data onto the factura row itself. The totals are kept positive, unlike the
    ''' credit-note copy.
    ''' </summary>
    Public Sub Guardo_Datos_de_Factura(ByVal vFactID As Double, ByVal vTotalNC As Double, ByVal vTotalIvaNC As Double, ByVal vNumeroFiscal As Double, ByVal vNCTipo As String, ByVal vCAE As String, ByVal vCaeVenc As String, ByVal vCodigoAfip As String)

        Dim oCmd As New OdbcCommand

        Dim miTransac As OdbcTransaction

        Dim SQL_insert As String = ""

        miTransac = class_ConexionODBC.CONN.BeginTransaction       '(II) comienzo de transaccion para asegurar el guardado en todas las tablas involucradas.
        Dim vDetalleLogAccion As String

        Try

            oCmd.Connection = class_ConexionODBC.CONN
            oCmd.Transaction = miTransac


            ' The billing timestamp is embedded as text from the local clock, while the other
            ' values go through positional ? parameters. Those parameters must keep the order of
            ' the Add calls below.
            SQL_insert = "UPDATE factura SET fact_tipo=?, fact_fecha_facturacion='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', fiscal_total=?,fiscal_iva=?,fiscal_numero=?, cae=?, cae_venc=?, pto_venta=?, codigo_afip= ? WHERE fact_id= ? "
            oCmd.CommandText = SQL_insert
            oCmd.Parameters.Clear()
            oCmd.Parameters.Add(New OdbcParameter("@fact_tipo", vNCTipo))
            oCmd.Parameters.Add(New OdbcParameter("@fiscal_total", Convertir(vTotalNC)))
            oCmd.Parameters.Add(New OdbcParameter("@fiscal_iva", Convertir(vTotalIvaNC)))
            oCmd.Parameters.Add(New OdbcParameter("@fiscal_numero", CStr(vNumeroFiscal)))
            oCmd.Parameters.Add(New OdbcParameter("@cae", vCAE))
            oCmd.Parameters.Add(New OdbcParameter("@cae_venc", vCaeVenc))
            oCmd.Parameters.Add(New OdbcParameter("@pto_venta", CStr(inicioCentral.vWSDL_PTO_VTA)))
            oCmd.Parameters.Add(New OdbcParameter("@codigo_afip", vCodigoAfip))
            oCmd.Parameters.Add(New OdbcParameter("@fact_id", CStr(vFactID)))
            oCmd.ExecuteNonQuery()

            vDetalleLogAccion = "Impresion de " & vNCTipo & " | Nro Factura: " & vNumeroFiscal.ToString & " | Fecha: " & Format(Now, "dd/MM/yyyy").ToString & " | Importe $ " & vTotalNC.ToString & "  | IVA " & vTotalIvaNC.ToString & " | CAE: " & vCAE & " Vto " & vCaeVenc & " | PtoVta " & inicioCentral.vWSDL_PTO_VTA
            ' Only the UPDATE is inside the transaction. The history entry and the event log below
            ' are written after the commit.
            miTransac.Commit()

            ' Unlike in Guardo_Nota_de_Credito, the history row here is written through
            ' CargoLogFacturaHIST after the commit. A failure there does not undo the update.
            class_ConexionODBC.CargoLogFacturaHIST(vFactID, vDetalleLogAccion)

            class_ConexionODBC.CargoEventoLogQuery("Impresion de " & vNCTipo, vDetalleLogAccion, SQL_insert)

        Catch err As Exception
            'SI HUBO ALGUN ERROR MUESTRO EL MOTIVO.
            Call MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & err.Message, MsgBoxStyle.Critical, "ATENCION")
            'Y LO MAS IMPORTANTE, DESHAGO LOS POSIBLES CAMBIOS YA REALIZADOS EN LA BASE ANTES DE SEGUIR...
            Try
                miTransac.Rollback()
            Catch : End Try
        End Try

    End Sub

    ''' <summary>
    ''' Loads the newest AFIP access data into inicioCentral.vTA, vToken and vSign. With On Error
    ''' Resume Next, any failure skips the remaining steps without raising an error.
    ''' </summary>
    Public Sub recuperoUltimoTA_AFIP()
        On Error Resume Next
        Dim oCmd As OdbcCommand
        Dim oRs As OdbcDataReader
        Dim consulta As String
        ' Ordering by id descending with limit 1 picks the most recently inserted row.
        consulta = "SELECT * FROM afip_ta order by id desc limit 1 "
        oCmd = New OdbcCommand(consulta, class_ConexionODBC.CONN)

        ' Clearing the three values first means they stay empty if the table has no rows or the
        ' query fails.
        inicioCentral.vTA = ""
        inicioCentral.vToken = ""
        inicioCentral.vSign = ""

        oRs = oCmd.ExecuteReader

        If oRs.Read Then

            ' Convert.ToString turns a DBNull column into an empty string rather than throwing.
            inicioCentral.vTA = Convert.ToString(oRs("ta"))
            inicioCentral.vToken = Convert.ToString(oRs("token"))
            inicioCentral.vSign = Convert.ToString(oRs("sign"))

        End If

        oRs.Close()

    End Sub

End Module
