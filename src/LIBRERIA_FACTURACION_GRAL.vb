''' <summary>
''' Routes a sale to a printing path or to electronic authorization, depending on its voucher type.
''' GENERACION_DE_FACTURA validates client data for FACTURA A and then dispatches on the type string
''' to a per-type routine. Each routine picks its output from the shared settings
''' inicioCentral.sys_FormaFactura and sys_imp_factA/sys_imp_factB: a pre-printed form, a fiscal
''' printer or an electronic voucher. The electronic path checks a total/CUIT rule and the
''' activation check in LIBRERIA_FACTURACION_ELEC before it asks a FacturaElectronica instance for
''' authorization and then generation. RELLENAR_CEROS is a standalone zero-padding helper.
''' </summary>
Module LIBRERIA_FACTURACION_GRAL

    Public Sub GENERACION_DE_FACTURA(ByVal vFactTipo As String, ByVal vVenta As VENTAS_Class, ByVal vGrilla As DataGridView, ByVal vFecha As Date, ByVal vPagina_to_print As String)

        ' The three checks apply only to FACTURA A: a nonzero client id, a CUIT of exactly 11
        ' characters and a non-empty address. Any failure shows a message and stops before
        ' dispatch.
        If vVenta.cliente_id_venta = 0 And vFactTipo = "FACTURA A" Then
            MsgBox("ERROR, debe seleccionar un cliente para imprimir una FACTURA A. " & vbNewLine & _
                   vbNewLine & "Verifique los datos de facturacion", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        If Len(vVenta.cliente_cuit) <> 11 And vFactTipo = "FACTURA A" Then
            MsgBox("El cliente seleccionado tiene un numero de cuit no válido. " & vbNewLine & _
                   vbNewLine & "Para poder imprimir debera corregir el numero de cuit", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        'valido nombre de direccion del cliente
        If vVenta.cliente_dir_venta = "" And vFactTipo = "FACTURA A" Then
            MsgBox("El cliente seleccionado NO tiene una direccion. " & vbNewLine & _
                   vbNewLine & "Para poder imprimir debera corregir la direccion", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        ' The type string must match a Case exactly, including case and spacing; any other value
        ' matches nothing and produces no output.
        Select Case vFactTipo

            Case "FACTURA A"

                GENERO_FACTURA_A(vVenta, vGrilla, vFecha, vPagina_to_print, "FACTURA A")

            Case "NOTA CREDITO A"

                GENERO_NOTA_CREDITO_A(vVenta, vGrilla, vFecha, vPagina_to_print)

            Case "FACTURA B"

                GENERO_FACTURA_B(vVenta, vGrilla, vFecha, vPagina_to_print, "FACTURA B")

            Case "NOTA CREDITO B"
                GENERO_NOTA_CREDITO_B(vVenta, vGrilla, vFecha, vPagina_to_print)

            Case "REMITO"

                Call ImpresionREMITO_v2(vVenta.factura_numero, "Imp", "")


        End Select

    End Sub

    ' -------------------------- NOTA DE CREDITO ----------------------------------------------
    Private Sub GENERO_NOTA_CREDITO_A(ByVal vVenta As VENTAS_Class, ByVal vGrilla As DataGridView, ByVal vFecha As Date, ByVal vPagina_to_print As String)

        ' Credit notes pass "SI" as the last argument of the subdivided print, where invoices pass
        ' "NO". Under FACTURA ELECTRONICA, a sys_imp_factA value of "IMPRESORA FISCAL" sends the
        ' note to the fiscal printer instead. An unrecognised sys_FormaFactura does nothing.
        If inicioCentral.sys_FormaFactura = "FACTURA PREIMPRESA" Then
            Imprimir_Factura_SubDividida_A(vPagina_to_print, vGrilla, vVenta, "SI")

        ElseIf inicioCentral.sys_FormaFactura = "IMPRESORA FISCAL" Then
            ImprimoNOTACREDITO_A(vVenta, vGrilla, vVenta.factura_numero)
        ElseIf inicioCentral.sys_FormaFactura = "FACTURA ELECTRONICA" Then
            If inicioCentral.sys_imp_factA = "IMPRESORA FISCAL" Then
                ImprimoNOTACREDITO_A(vVenta, vGrilla, vVenta.factura_numero)
            Else
                GeneroFacturaELectronica(vVenta, vGrilla, "NOTA CREDITO A")
            End If
        End If

    End Sub

    Private Sub GENERO_NOTA_CREDITO_B(ByVal vVenta As VENTAS_Class, ByVal vGrilla As DataGridView, ByVal vFecha As Date, ByVal vPagina_to_print As String)

        If inicioCentral.sys_FormaFactura = "FACTURA PREIMPRESA" Then
            Imprimir_Factura_SubDividida_B(vPagina_to_print, vGrilla, vVenta, "SI")

        ElseIf inicioCentral.sys_FormaFactura = "IMPRESORA FISCAL" Then
            ImprimoNOTACREDITO_B(vVenta, vGrilla, vVenta.factura_numero)

        ElseIf inicioCentral.sys_FormaFactura = "FACTURA ELECTRONICA" Then
            ' Mirrors the A variant but checks the B printer setting sys_imp_factB.
            If inicioCentral.sys_imp_factB = "IMPRESORA FISCAL" Then
                ImprimoNOTACREDITO_B(vVenta, vGrilla, vVenta.factura_numero)
            Else
                GeneroFacturaELectronica(vVenta, vGrilla, "NOTA CREDITO B")
            End If
        End If

    End Sub

    Private Sub GENERO_FACTURA_A(ByVal vVenta As VENTAS_Class, ByVal vGrilla As DataGridView, ByVal vFecha As Date, ByVal vPagina_to_print As String, ByVal unComprobante As String)

        If inicioCentral.sys_FormaFactura = "FACTURA PREIMPRESA" Then
            Imprimir_Factura_SubDividida_A(vPagina_to_print, vGrilla, vVenta, "NO")

        ElseIf inicioCentral.sys_FormaFactura = "IMPRESORA FISCAL" Then
            ImprimoFacturaA(vVenta, vGrilla)

        ElseIf inicioCentral.sys_FormaFactura = "FACTURA ELECTRONICA" Then
            If inicioCentral.sys_imp_factA = "IMPRESORA FISCAL" Then
                ImprimoFacturaA(vVenta, vGrilla)
            Else
                GeneroFacturaELectronica(vVenta, vGrilla, unComprobante)
            End If
        ElseIf inicioCentral.sys_FormaFactura = "REMITO" Then
            Call ImpresionREMITO_v2(vVenta.factura_numero, "Imp", "")
        End If

    End Sub

    Private Sub GENERO_FACTURA_B(ByVal vVenta As VENTAS_Class, ByVal vGrilla As DataGridView, ByVal vFecha As Date, ByVal vPagina_to_print As String, ByVal unComprobante As String)

        If inicioCentral.sys_FormaFactura = "FACTURA PREIMPRESA" Then
            Imprimir_Factura_SubDividida_B(vPagina_to_print, vGrilla, vVenta, "NO")
        ElseIf inicioCentral.sys_FormaFactura = "IMPRESORA FISCAL" Then
            ImprimoFacturaB(vVenta, vGrilla)
        ElseIf inicioCentral.sys_FormaFactura = "FACTURA ELECTRONICA" Then
            If inicioCentral.sys_imp_factB = "IMPRESORA FISCAL" Then
                ImprimoFacturaB(vVenta, vGrilla)
            Else
                GeneroFacturaELectronica(vVenta, vGrilla, unComprobante)
            End If
        ElseIf inicioCentral.sys_FormaFactura = "REMITO" Then
            Call ImpresionREMITO_v2(vVenta.factura_numero, "Imp", "")
        End If

    End Sub
    ' ---------------------- comprobantes electronicos
    Private Sub GeneroFacturaELectronica(ByVal vVenta As VENTAS_Class, ByVal vGrilla As DataGridView, ByVal unComprobante As String)

        Dim unaFac As New FacturaElectronica

        ' Both conditions must hold to block the sale: with an empty CUIT a total of 1000 passes
        ' and 1000.01 is rejected, while a sale with a CUIT passes at any total.
        If vVenta.cliente_cuit = "" And vVenta.total_venta > 1000 Then
            MsgBox("Facturas superiores a $1000 deben tener un cliente con CUIT o DNI", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        ' The activation value is read from the database again on every electronic voucher, so a
        ' change in conf_com takes effect without a restart.
        If LIBRERIA_FACTURACION_ELEC.RecuperoValidacionAFIP() = False Then
            MsgBox("El modulo de Factura Electronica NO esta activo." & vbCrLf & vbCrLf & _
                   "Contacto: soporte@facturacion.example", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        ' Both calls run on the same instance in this order: authorization first, then generation
        ' with the voucher type string.
        unaFac.SolicitoAutorizacionTA()
        unaFac.GeneroFE(vVenta, vGrilla, unComprobante)


    End Sub

    Public Function RELLENAR_CEROS(ByVal Nro As String, ByVal Cantidad As Integer) As String
        Dim K As Integer
        Dim Cadena As String
        Dim Salida As String
        Cadena = Trim(Nro)
        Salida = "0"
        For K = 1 To Cantidad
            Salida = Salida & "0"
        Next
        ' Builds Cantidad + 1 zeros and keeps Cantidad - Len(trimmed input) of them in front. Nro
        ' "45" with Cantidad 8 gives 6 zeros + "45" = "00000045". Input already Cantidad long
        ' comes back unchanged, and longer input gives a negative length, which makes Mid throw.
        RELLENAR_CEROS = Mid(Salida, 1, Cantidad - Len(Cadena)) & Cadena
    End Function

End Module
