''' <summary>
''' Gets an access ticket from the WSAA component, then has the WSFEv1 component authorize an
''' electronic invoice or credit note for a sale and stores the result. SolicitoAutorizacionTA must
''' run before GeneroFE. It fills the shared inicioCentral.vToken and vSign, which GeneroFE copies
''' into WSFEv1 without checking them. It can also clear vHomologacion, which GeneroFE appends to
''' the stored CAE. Each method builds a running text log in a field and writes it to the event log
''' on success or error. The private functions turn the comprobante name and customer document type
''' into the codes the service and barcode expect.
''' </summary>
Public Class FacturaElectronica
    Dim WSAA
    Dim wsdl As String
    Dim proxy As String
    Dim cache As String
    Dim ok
    Dim vLogWSAA As String = ""
    Dim vLogWSFE As String = ""
    ''' <summary>
    ''' Suffix appended to the CAE saved for each approved document. SolicitoAutorizacionTA clears
    ''' it when the WSAA address matches the hardcoded one, and nothing in this class sets it again,
    ''' so it stays empty for the rest of this instance.
    ''' </summary>
    Dim vHomologacion As String = " - HOMOLOGACION"

    ''' <summary>
    ''' Reuses the last stored TA while the component reports it unexpired. Otherwise it creates,
    ''' signs and sends a new TRA, keeps the token and sign in inicioCentral, and inserts the new TA
    ''' into afip_ta.
    ''' </summary>
    Sub SolicitoAutorizacionTA()
        cache = ""

        ' Called first so that the vTA check below sees the last stored ticket, if this call loads
        ' one.
        recuperoUltimoTA_AFIP()
        vLogWSAA = "Inicio Log WSAA"
        'crear objeto interface Web Service Autenticación y Autorización
        WSAA = CreateObject("WSAA")
        vLogWSAA = vLogWSAA + vbCrLf + WSAA.Version
        If inicioCentral.vWSDL_WSAA = "https://wsaa.afip.gov.ar/ws/services/LoginCms?wsdl" Then
            vHomologacion = ""
        End If

        'Verifico si existe TA recuperado en base afip_ta
        Try
            ' When vTA is empty, vToken and vSign keep whatever values they already had. A new
            ' login then happens only if either of them is already empty.
            If inicioCentral.vTA <> "" Then
                ok = WSAA.AnalizarXml(inicioCentral.vTA)
                'Genero el archivo de Token de Autorización
                If Not WSAA.Expirado Then
                    inicioCentral.vToken = WSAA.ObtenerTagXml("token")
                    'Genero el archivo TOken de Sign
                    inicioCentral.vSign = WSAA.ObtenerTagXml("sign")
                Else
                    inicioCentral.vToken = ""
                    inicioCentral.vSign = ""
                End If
            End If
            ' Either value being empty forces a new login. For example, an expired stored TA
            ' clears both values above, so this branch runs.
            If inicioCentral.vSign = "" Or inicioCentral.vToken = "" Then
                vLogWSAA = vLogWSAA & vbCrLf & "Generar un Ticket de Requerimiento de Acceso (TRA) para WSFEv1"
                ' The lifetime is 60*60*12 = 43200 seconds, so the ticket requested for the "wsfe"
                ' service covers twelve hours.
                Dim tra As String = WSAA.CreateTRA("wsfe", 60 * 60 * 12)  'Ticket de Requerimiento de Acceso
                vLogWSAA = vLogWSAA & vbCrLf & tra

                'Ruta en Windows al archivo .PFX (Certificado Propio) Este se implementa luego de firmado por la AFIP en entorno Produccion
                Dim vHomologacionDirDeCertificados As String = System.Environment.CurrentDirectory & "\"
                ' The certificate path and its password come from configuration and go straight to
                ' SignTRA.
                Dim vCertificadoPFX As String = inicioCentral.vWSDL_CERT_PFX
                Dim vCertificadoPSW As String = inicioCentral.vWSDL_CERT_PAS
                Dim cms As String
                'Firmar criptográficamente el TRA usando el certificado y la clave privada del computador donde se ejecute.
                'conversión a formato binario (BER) y codificar en Base64, 
                vLogWSAA = vLogWSAA & vbCrLf & "Generar el mensaje firmado (CMS)"
                ' The signed CMS depends on both the TRA and the certificate. Any exception from
                ' signing, connecting or logging in jumps to the Catch, and then nothing is saved
                ' to afip_ta.
                cms = WSAA.SignTRA(tra, vCertificadoPFX, vCertificadoPSW)
                vLogWSAA = vLogWSAA & vbCrLf & cms

                vLogWSAA = vLogWSAA & vbCrLf & "Llamar al web service para autenticar:"
                proxy = ""
                wsdl = inicioCentral.vWSDL_WSAA
                ' Connects with an empty cache and proxy. Only the WSDL comes from configuration.
                WSAA.Conectar(cache, wsdl, proxy)
                vLogWSAA = vLogWSAA & vbCrLf & cache
                Dim ta As String = WSAA.LoginCMS(cms)
                'obteniendo el Token y el Sign:
                inicioCentral.vToken = WSAA.Token
                inicioCentral.vSign = WSAA.Sign

                ' The token and sign are kept out of the log text, because that text is stored
                ' through CargoEventoLogQuery.
                vLogWSAA = vLogWSAA & vbCrLf & "WSAA TOKEN: (oculto)"
                vLogWSAA = vLogWSAA & vbCrLf & "WSAA SIGN: (oculto)"

                Dim vQuery As String = ""
                'Ahora guardo el nuevo TA en la base de datos
                vQuery = "INSERT INTO afip_ta(ta,token,sign,fecha) VALUES ('" & Replace(ta, "'", "''") & "','" & Replace(WSAA.Token, "'", "''") & "','" & Replace(WSAA.Sign, "'", "''") & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' ) "
                ExecuteSimple(vQuery)
                CargoEventoLogQuery("WSAA Connect", "TOKEN: (oculto)", vLogWSAA)

            End If
        Catch ex As Exception
            ' Exceptions for which the component recorded no Excepcion are logged and shown
            ' with the exception message.
            If WSAA.Excepcion <> "" Then
                vLogWSAA = vLogWSAA + vbCrLf + "ERROR: " + WSAA.Traceback
                CargoEventoLogQuery("Error WSAA Connect", Err.Description, vLogWSAA)
                MsgBox("WSAA ERROR: " + WSAA.Traceback + vbCrLf + "Detalle de Excepcion" + WSAA.Excepcion, MsgBoxStyle.Exclamation, vsistema_nombre)
            Else
                vLogWSAA = vLogWSAA + vbCrLf + "ERROR: " + ex.Message
                CargoEventoLogQuery("Error WSAA Connect", ex.Message, vLogWSAA)
                MsgBox("WSAA ERROR: " + ex.Message, MsgBoxStyle.Exclamation, vsistema_nombre)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sends one comprobante for vVenta, numbered one past the last authorized for its type and
    ''' point of sale. On result "A" it saves the document as a factura or a nota de crédito
    ''' depending on unComprobante. vGrilla is used only on the credit-note path.
    ''' </summary>
    Sub GeneroFE(vVenta As VENTAS_Class, vGrilla As System.Windows.Forms.DataGridView, unComprobante As String)
        'Genero la Factura en la AFIP
        Dim vDetalleNotaDeCredito As String = "Envio a Imprimir FACTURA ELECTRONICA: " & vVenta.factura_numero.ToString & " | Tipo: " & unComprobante & "  | Monto " & vVenta.total_venta().ToString & " | Cliente " & vVenta.cliente_desc_venta
        ' Logged before any service call, so every attempt is recorded even when the call fails.
        CargoEventoLog("Envio AFIP de FACTURA ELECTRONICA", vDetalleNotaDeCredito)

        vLogWSFE = "Crear objeto interface Web Service de Factura Electrónica de Mercado Interno"
        Dim WSFEv1 = CreateObject("WSFEv1") 'nombre del DLL "Factura electrónica en Mercado Interno"
        Try
            vLogWSFE = vLogWSFE + vbCrLf + WSFEv1.Version + vbCrLf + " | Directorio Instalacion " + WSFEv1.InstallDir
            ' Token and sign are the shared values left by SolicitoAutorizacionTA, which must have
            ' run first.
            WSFEv1.Token = inicioCentral.vToken
            WSFEv1.Sign = inicioCentral.vSign
            'cuit del emisor (debe estar registrado en la AFIP)
            WSFEv1.Cuit = Replace(inicioCentral.com_cuit, "-", "")
            vLogWSFE = vLogWSFE & vbCrLf & "CUIT EMISOR(debe estar registrado en la AFIP): " & Replace(inicioCentral.com_cuit, "-", "")
            proxy = ""
            ' Conectar gets the configured address only when it equals this hardcoded value. Any
            ' other configured value sends an empty wsdl.
            If Not inicioCentral.vWSDL_WSFE = "https://servicios1.afip.gov.ar/wsfev1/service.asmx?WSDL" Then
                wsdl = ""
            Else
                wsdl = inicioCentral.vWSDL_WSFE
            End If
            cache = ""
            ok = WSFEv1.Conectar(cache, wsdl, proxy)
            vLogWSFE = vLogWSFE + vbCrLf + "Mostrar Bitácora de Depuración:" + vbCrLf + WSFEv1.DebugLog
            ' inicializo y verifico disponibilidad de los servidores
            WSFEv1.Dummy()
            vLogWSFE = vLogWSFE + vbCrLf + "Servidor Nulo (Dummy) para verificar Estado:" + vbCrLf + "Appserver Status: " + WSFEv1.AppServerStatus
            vLogWSFE = vLogWSFE + vbCrLf + "Dbserver Status:" + WSFEv1.DbServerStatus + vbCrLf + "Authserver Status: " + WSFEv1.AuthServerStatus


            ' Three-digit code for the service. A name outside the six known ones yields "".
            Dim cbteTipo = ValidoTipoComprobante(unComprobante)
            Dim ptovta = inicioCentral.vWSDL_PTO_VTA
            Dim cbte_nro
            'Consulto Ultimo numero de comprobante generado en la AFIP para este cbteTipo
            cbte_nro = WSFEv1.CompUltimoAutorizado(cbteTipo, ptovta)
            ' An empty answer means no earlier comprobante. For example, "" becomes 0, so the next
            ' number is 1, and "57" leads to 58.
            If cbte_nro = "" Then
                cbte_nro = 0
            Else : cbte_nro = CLng(cbte_nro)
            End If
            vLogWSFE = vLogWSFE & vbCrLf & "Ultimo Comprobante Emitido:" & cbte_nro.ToString
            Dim fecha = Format(Now(), "yyyyMMdd")
            ' Computed before the empty CUIT is replaced with 0, so an empty CUIT has already
            ' forced the code to "99".
            Dim tipo_doc As String = ValidoTipoDocumento(vVenta.cliente_tipo_doc, vVenta.cliente_cuit)
            ' Writes 0 back into the sale object when the CUIT is empty. The customer number sent
            ' to the service is therefore 0.
            vVenta.cliente_cuit = IIf(vVenta.cliente_cuit = "", 0, vVenta.cliente_cuit)
            Dim concepto = 1

            ' Despite its name, tipo_iva carries the document type code, and cliente carries the
            ' document number. They go to CrearFactura in that order.
            Dim tipo_iva = tipo_doc
            Dim cliente = vVenta.cliente_cuit
            ' cbt_desde and cbt_hasta both equal this number, so each request covers exactly one
            ' comprobante.
            cbte_nro = cbte_nro + 1
            vLogWSFE = vLogWSFE & vbCrLf & "Fecha:" & fecha.ToString & " | TIPO DOC:" & tipo_doc.ToString & " | NRO: " & vVenta.cliente_cuit & " | Comprobante Nro: " & cbte_nro.ToString
            Dim cbt_desde = cbte_nro
            Dim cbt_hasta = cbte_nro
            Dim imp_total = Convertir(vVenta.total_venta()).ToString
            Dim imp_tot_conc = "0.00"
            ' The net amount is the total minus the IVA total. For example, a total of 121.00 with
            ' 21.00 of IVA gives 100.00.
            Dim imp_neto = Convertir(CStr(vVenta.total_venta() - vVenta.total_iva_venta)).ToString
            Dim imp_iva = Convertir(vVenta.total_iva_venta).ToString
            Dim imp_trib = "0.00"
            Dim imp_op_ex = "0.00"
            Dim fecha_cbte = fecha

            ' Payment and service dates are sent empty, and concepto is fixed at 1.
            Dim fecha_venc_pago = ""
            vLogWSFE = vLogWSFE + vbCrLf + "Datos Enviados. Imp Total: " + imp_total + " | Imp Neto " + imp_neto + " | Imp IVA " + imp_iva
            Dim fecha_serv_desde = ""
            Dim fecha_serv_hasta = ""

            ' The currency is always PES with a rate of 1.000.
            Dim codmoneda = "PES"
            Dim cotiz = "1.000"

            'Llamo al WebServices que genera la Factura Electrónica en la Afip
            ok = WSFEv1.CrearFactura(concepto, tipo_iva, cliente, cbteTipo, ptovta, cbt_desde, cbt_hasta, imp_total, imp_tot_conc, imp_neto, imp_iva, imp_trib, imp_op_ex, fecha_cbte, fecha_venc_pago, fecha_serv_desde, fecha_serv_hasta, codmoneda, cotiz)
            Dim vErr As Boolean = (cbteTipo = "08" Or cbteTipo = "03") 'SI ES NOTA DE CREDITO CON ERRORES CONTA ERRORES
            'Agrego los Items de IVA
            Dim iva_id
            Dim iva_base_imp
            Dim iva_importe
            ' Each non-zero bucket is treated as a tax-included amount and split into base and
            ' tax. For example, 121.00 gives a base of Round(121/1.21, 2) = 100.00 and a tax of
            ' 21.00. The tax is computed as the remainder, so base plus tax always equals the
            ' bucket.
            If vVenta.venta_IVA21 <> 0 Then
                iva_id = 5
                iva_base_imp = Convertir(CStr(Math.Round(vVenta.venta_IVA21 / 1.21, 2))).ToString
                iva_importe = Convertir(CStr(vVenta.venta_IVA21 - Math.Round(vVenta.venta_IVA21 / 1.21, 2))).ToString
                ok = WSFEv1.AgregarIva(iva_id, iva_base_imp, iva_importe)
            End If
            ' The IVA0 bucket is sent with its full amount as the base and a tax of 0.
            If vVenta.venta_IVA0 <> 0 Then
                iva_id = 3
                iva_base_imp = Convertir(CStr(vVenta.venta_IVA0)).ToString
                iva_importe = 0.ToString
                ok = WSFEv1.AgregarIva(iva_id, iva_base_imp, iva_importe)
            End If
            ' Same split with 1.27. For example, 127.00 gives a base of 100.00 and a tax of 27.00.
            If vVenta.venta_IVA27 <> 0 Then
                iva_id = 6
                iva_base_imp = Convertir(CStr(Math.Round(vVenta.venta_IVA27 / 1.27, 2))).ToString
                iva_importe = Convertir(CStr(vVenta.venta_IVA27 - Math.Round(vVenta.venta_IVA27 / 1.27, 2))).ToString
                ok = WSFEv1.AgregarIva(iva_id, iva_base_imp, iva_importe)
            End If
            ' Same split with 1.105. For example, 110.50 gives a base of 100.00 and a tax of
            ' 10.50.
            If vVenta.venta_IVA10 <> 0 Then
                iva_id = 4
                iva_base_imp = Convertir(CStr(Math.Round(vVenta.venta_IVA10 / 1.105, 2))).ToString
                iva_importe = Convertir(CStr(vVenta.venta_IVA10 - Math.Round(vVenta.venta_IVA10 / 1.105, 2))).ToString
                ok = WSFEv1.AgregarIva(iva_id, iva_base_imp, iva_importe)
            End If

            'Por Ultimo Solicito el Pedido
            WSFEv1.Reprocesar = True
            'Solicito el CAE
            Dim cae = WSFEv1.CAESolicitar()
            ' The request and response XML are logged after CAESolicitar, whatever the result.
            vLogWSFE = vLogWSFE + vbCrLf + "XML Pedido (errores de formato)" + WSFEv1.XmlRequest + " | XML Respuesta " + WSFEv1.XmlResponse
            vLogWSFE = vLogWSFE + vbCrLf + "CAE: " + cae + " | Resultado " + WSFEv1.Resultado.ToString + " | Comprobante Nro: " + WSFEv1.CbteNro.ToString + " | Emision Tipo: " + WSFEv1.EmisionTipo.ToString + " | Vencimiento: " + WSFEv1.Vencimiento + " | Reproceso: " + WSFEv1.Reproceso.ToString
            Dim vObs As String = ""
            ' vObs is used only in the approval message. The observations also go into the log
            ' text.
            If WSFEv1.Obs <> "" Then
                vLogWSFE = vLogWSFE + vbCrLf + "Observaciones: " + WSFEv1.Obs
                vObs = vbCrLf + vbCrLf + "Observaciones: " + WSFEv1.Obs
            End If
            ' Only Resultado "A" counts as approved. Any other value takes the error branch below.
            If WSFEv1.Resultado = "A" Then
                MsgBox("FACTURA ELECTRONICA APROBADA POR AFIP " & vbCrLf & "Comprobante: " & unComprobante & vbCrLf & vbCrLf & "CAE: " & cae.ToString & vbCrLf & "Fecha Vencimiento: " & WSFEv1.Vencimiento.ToString & vObs, MsgBoxStyle.Information, vsistema_nombre)
            End If
            If WSFEv1.ErrMsg <> "" Then vLogWSFE = vLogWSFE + vbCrLf + "ERRORES: " + WSFEv1.ErrMsg

            If WSFEv1.Resultado = "A" Then
                Dim vCAE
                'SI se aprobo el comprobante en la afip
                'Registro el CodBarra de la FE
                vCAE = cae + vHomologacion
                Dim codigo_barra As String = ""
                Dim unTipoDeComprobante As String = TipoComprobanteCodBarras(unComprobante)
                ' The barcode uses the two-digit code from TipoComprobanteCodBarras, not the
                ' three-digit code sent to the service. The point of sale is padded to four digits
                ' through RELLENAR_CEROS.
                codigo_barra = GeneroCodigoBarrasAFIP(Replace(inicioCentral.com_cuit, "-", ""), unTipoDeComprobante, RELLENAR_CEROS(ptovta, 4), cae.ToString, WSFEv1.Vencimiento.ToString)
                ' The two save branches differ only in the routine they call. An approved
                ' comprobante whose name matches neither list is not saved to the database or to
                ' the invoice history.
                If unComprobante = "FACTURA A" Or unComprobante = "FACTURA B" Or unComprobante = "FACTURA C" Then
                    'Guardo Factura en Bases de Datos
                    Guardo_Datos_de_Factura(vVenta.factura_numero, vVenta.total_venta(), vVenta.total_iva_venta, WSFEv1.CbteNro.ToString, unComprobante, vCAE.ToString, WSFEv1.Vencimiento.ToString, codigo_barra)
                    CargoEventoLogQuery("Generacion AFIP de FACTURA ELECTRONICA " & unComprobante, "CAE: " & cae.ToString, vLogWSFE)
                    CargoLogFacturaHIST(vVenta.factura_numero, "Generacion de " & unComprobante & " CAE: " & cae.ToString & " CAE VENC: " & WSFEv1.Vencimiento.ToString)
                End If
                If unComprobante = "NOTA CREDITO A" Or unComprobante = "NOTA CREDITO B" Or unComprobante = "NOTA CREDITO C" Then
                    Guardo_Nota_de_Credito(vVenta.factura_numero, vVenta.total_venta(), vVenta.total_iva_venta, WSFEv1.CbteNro.ToString, unComprobante, vGrilla, vCAE.ToString, WSFEv1.Vencimiento.ToString, codigo_barra)
                    CargoEventoLogQuery("Generacion AFIP de FACTURA ELECTRONICA " & unComprobante, "CAE: " & cae.ToString, vLogWSFE)
                    CargoLogFacturaHIST(vVenta.factura_numero, "Generacion de " & unComprobante & " CAE: " & cae.ToString & " CAE VENC: " & WSFEv1.Vencimiento.ToString)
                End If
            Else
                ' A rejected comprobante is logged to the event log and the invoice history, and
                ' ErrMsg and Obs are shown to the user.
                CargoEventoLogQuery("Error Impresion AFIP de FACTURA ELECTRONICA", WSFEv1.ErrMsg, vLogWSFE)
                CargoLogFacturaHIST(vVenta.factura_numero, "Error al Imprimir FE: " + WSFEv1.ErrMsg + " | Obs: " + WSFEv1.Obs)
                MsgBox("Se produjo el siguiente Error: " + vbCrLf + vbCrLf + "Detalle 1: " + WSFEv1.ErrMsg + vbCrLf + vbCrLf + "Detalle 2: " + WSFEv1.Obs, MsgBoxStyle.Exclamation, vsistema_nombre)
            End If
        Catch ex As Exception
            Dim vTraceBack As String = ""
            ' The traceback is added to the message only when the component recorded one.
            If WSFEv1.Traceback <> "" Then vTraceBack = WSFEv1.Traceback + vbCrLf + vbCrLf
            vLogWSFE = vLogWSFE & vbCrLf & Err.Description
            CargoLogFacturaHIST(vVenta.factura_numero, "Error al Imprimir FE: " + WSFEv1.Traceback + vbCrLf + Err.Description)
            MsgBox(Err.Description & vbCrLf & vTraceBack & vbCrLf & vbCrLf & vLogWSFE, MsgBoxStyle.Critical, "ERROR AL IMPRIMIR FE")
            'GUARDO ERROR EN ERROR_LOG
            vLogWSFE = Replace(vLogWSFE, "'", "`")
            vLogWSFE = Replace(vLogWSFE, "\\", "/")
            vLogWSFE = Replace(vLogWSFE, "\", "/")
            CargoEventoLogQuery("Error Impresion AFIP de FACTURA ELECTRONICA", Err.Description, vLogWSFE)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the six supported comprobante names to three-digit service codes. The initial
    ''' assignment makes any other name return "".
    ''' </summary>
    Private Function ValidoTipoComprobante(ByVal unTipo As String) As String
        ValidoTipoComprobante = ""
        Select Case unTipo
            Case "FACTURA A"
                Return "001"
            Case "FACTURA B"
                Return "006"
            Case "FACTURA C"
                Return "011"
            Case "NOTA CREDITO A"
                Return "003"
            Case "NOTA CREDITO B"
                Return "008"
            Case "NOTA CREDITO C"
                Return "013"
        End Select
    End Function

    ''' <summary>
    ''' The name of the document type gives the code, and an empty or "0" number overrides it. For
    ''' example, ("DNI", "30111222") gives "96", ("DNI", "0") gives "99", and an unknown type gives
    ''' "99".
    ''' </summary>
    Private Function ValidoTipoDocumento(ByVal unTipo As String, ByVal unDniNro As String) As String
        ValidoTipoDocumento = ""
        Select Case unTipo
            Case "DNI"
                ValidoTipoDocumento = "96"
            Case "CUIT"
                ValidoTipoDocumento = "80"
            Case "CUIL"
                ValidoTipoDocumento = "86"
            Case Else
                ValidoTipoDocumento = "99"
        End Select
        If unDniNro = "0" Or unDniNro = "" Then
            ValidoTipoDocumento = "99"
        End If
    End Function

    ''' <summary>
    ''' Handles the same six names as ValidoTipoComprobante, but with two-digit codes for the
    ''' barcode. Both functions need updating together when a type is added. Unknown names return
    ''' "".
    ''' </summary>
    Private Function TipoComprobanteCodBarras(ByVal unTipo As String) As String
        TipoComprobanteCodBarras = ""
        Select Case unTipo
            Case "FACTURA A"
                Return "01"
            Case "FACTURA B"
                Return "06"
            Case "FACTURA C"
                Return "11"
            Case "NOTA CREDITO A"
                Return "03"
            Case "NOTA CREDITO B"
                Return "08"
            Case "NOTA CREDITO C"
                Return "13"
        End Select
    End Function

End Class
