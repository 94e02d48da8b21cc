' Drives a HASAR fiscal printer through FiscalPrinterLib to print type A and B invoices and credit
' notes and to run the Z closing. One shared printer object is set up from the port and model
' settings in inicioCentral. Each print routine follows the same sequence: reinitialise the
' printer, send the customer data, open the document, print one item per grid row with its VAT
' looked up from the product code, take the Z and document numbers from the subtotal reply, record
' the payment, close the document, then save the numbers. Any exception is shown in a message box
' and reported by returning False.
Imports FiscalPrinterLib
Imports Microsoft.Data.Odbc

Module LIBRERIA_FISCAL_HASAR
    ' CREANDO OBJETO 
    Public ImpresoraHasar As New FiscalPrinterLib.HASAR

    ' INICIO DE CONSTANTES PARA COMPROBANTES FISCALES
    Const TICKET_C = 84
    Const TICKET_FACTURA_A = 65
    Const TICKET_FACTURA_B = 66
    Const FACTURA_A = 48
    Const FACTURA_B = 49
    Const RECIBO_A = 97
    Const RECIBO_B = 98
    Const NOTA_DEBITO_A = 68
    Const NOTA_DEBITO_B = 69
    Const NOTA_CREDITO_A = 82
    Const NOTA_CREDITO_B = 83
    ' TERMINO DE CONSTANTES PARA COMPROBANTES FISCALES

    '' INICIO DE CONSTANTES PARA CONFIGURACION DE LA GRILLA DE PRODUCTOS
    Const vcol_codigo = 0
    Const vcol_descrip = 1
    Const vcol_cant = 2
    Const vcol_punit = 3
    Const vcol_ptotal = 4
    Const vcol_iva = 5
    Const vcol_psiva = 6

    ' ENCABEZADO DE FUNCIONES PARA HASAR
    Private Function ValidoModeloHasar(ByVal unaDesc As String) As Integer

        Select Case unaDesc
            Case "MODELO_614"
                ValidoModeloHasar = 1
            Case "MODELO_615"
                ValidoModeloHasar = 2
            Case "MODELO_PR4"
                ValidoModeloHasar = 3
            Case "MODELO_950"
                ValidoModeloHasar = 4
            Case "MODELO_951"
                ValidoModeloHasar = 5
            Case "MODELO_262"
                ValidoModeloHasar = 6
            Case "MODELO_PJ20"
                ValidoModeloHasar = 7
            Case "MODELO_P320"
                ValidoModeloHasar = 8
            Case "MODELO_715"
                ValidoModeloHasar = 9
            Case "MODELO_P330"
                ValidoModeloHasar = 19
        End Select

    End Function

    ''' <summary>
    ''' DNI gives 50, and CUIT and CUIL both give 67; any other text gives 32. The B documents pass
    ''' the customer's own document type, while the A documents always pass the literal "CUIT".
    ''' </summary>
    Public Function TipoDocumento_Cliente(unTipoDocumento As String) As Integer
        Select Case unTipoDocumento
            Case "DNI"
                TipoDocumento_Cliente = 50
            Case "CUIT"
                TipoDocumento_Cliente = 67
            Case "CUIL"
                TipoDocumento_Cliente = 67
            Case Else
                TipoDocumento_Cliente = 32
        End Select
    End Function

    ''' <summary>
    ''' The accepted texts differ from those in the EPSON module's ValidoIva, for example
    ''' "Responsable Monotributo" instead of "Monotributo". A text not listed here returns 0.
    ''' </summary>
    Public Function CategoriaIVA_Cliente(unaCategoria As String) As Integer
        Select Case unaCategoria
            Case "Resp. Inscripto"
                CategoriaIVA_Cliente = 73
            Case "Exento"
                CategoriaIVA_Cliente = 69
            Case "No Responsable"
                CategoriaIVA_Cliente = 65
            Case "Resp. No Inscripto"
                CategoriaIVA_Cliente = 78
            Case "Responsable Monotributo"
                CategoriaIVA_Cliente = 77
            Case "Consumidor Final"
                CategoriaIVA_Cliente = 67
        End Select
    End Function

    ''' <summary>
    ''' Port and model are set before Comenzar, and PrecioBase is set afterwards.
    ''' TratarDeCancelarTodo runs before any document is opened, so each print routine starts from
    ''' the same freshly configured state.
    ''' </summary>
    Public Sub InicializoHASAR()
        ImpresoraHasar.Puerto = inicioCentral.sys_imp_port
        ImpresoraHasar.Modelo = ValidoModeloHasar(inicioCentral.sys_imp_fis)
        ImpresoraHasar.Comenzar()
        ImpresoraHasar.PrecioBase = False

        ImpresoraHasar.TratarDeCancelarTodo()
    End Sub

    ''' <summary>
    ''' Repeats the InicializoHASAR steps inline and then runs ReporteZ. If any step throws, the
    ''' remaining calls, including Finalizar, are skipped. The error is only displayed, because a
    ''' Sub gives callers no success value.
    ''' </summary>
    Public Sub CierreZ_HASAR()
        ' INICIO DE CIERRE Z
        Try
            ImpresoraHasar.Puerto = inicioCentral.sys_imp_port
            ImpresoraHasar.Modelo = ValidoModeloHasar(inicioCentral.sys_imp_fis)
            ImpresoraHasar.Comenzar()
            ImpresoraHasar.PrecioBase = False

            ImpresoraHasar.TratarDeCancelarTodo()

            ImpresoraHasar.ReporteZ()
            ImpresoraHasar.Finalizar()
        Catch eCierre As Exception
            MsgBox("Se produjo el siguiente error al intentar realizar el Cierre Z" + vbCrLf + vbCrLf + eCierre.Message, MsgBoxStyle.Critical, "ATENCION")
        End Try

        ' TERMINO DE CIERRE Z
    End Sub

    ''' <summary>
    ''' Returns True only after the whole printer sequence and Guardo_Datos_de_Factura have finished
    ''' without throwing. An exception at any step skips the save and returns False.
    ''' </summary>
    Public Function ImprimoFacturaB(ByVal unaVenta As VENTAS_Class, ByVal unaGrilla As DataGridView) As Boolean
        Dim cmd As New OdbcCommand
        cmd.Connection = class_ConexionODBC.CONN

        Dim i As Integer
        Dim unIVA As Double
        Dim NumeroFactura As String
        Dim NumeroZ As String
        Dim UltimaFactura As String
        Try
            ' PREPARANDO ENCABEZADOS
            InicializoHASAR()
            ' PASANDO LOS DATOS DEL CLIENTE
            ImpresoraHasar.DatosCliente(Left(unaVenta.cliente_desc_venta, 40), unaVenta.cliente_cuit, TipoDocumento_Cliente(unaVenta.cliente_tipo_doc), CategoriaIVA_Cliente(unaVenta.cliente_iva_venta), Left(unaVenta.cliente_dir_venta, 40))
            ' ABRIENDO EL COMPROBANTE FISCAL
            ImpresoraHasar.AbrirComprobanteFiscal(TICKET_FACTURA_B)
            ' INGRESANDO LOS PRODUCTOS
            For i = 0 To unaGrilla.Rows.Count - 1
                ' VAT rate comes from Producto_IVA, looked up by the row's product code, not from
                ' the grid's VAT column.
                unIVA = Producto_IVA(unaGrilla.Item(vcol_codigo, i).Value)
                ' Description is cut to 40 characters; quantity and unit price are passed exactly
                ' as held in the grid cells.
                ImpresoraHasar.ImprimirItem(Left(unaGrilla.Item(vcol_descrip, i).Value, 40), unaGrilla.Item(vcol_cant, i).Value, unaGrilla.Item(vcol_punit, i).Value, unIVA, 0)
            Next
            ImpresoraHasar.Subtotal(False)
            ' Read straight after Subtotal; positions 4 and 5 of that reply are kept as the Z
            ' number and the document number.
            NumeroZ = ImpresoraHasar.Respuesta(4)
            NumeroFactura = ImpresoraHasar.Respuesta(5)

            Dim unTotal As Double
            unTotal = unaVenta.total_venta

            ' Payment amount comes from the sale's total_venta, not from a sum of the grid rows.
            ImpresoraHasar.ImprimirPago(unaVenta.forma_de_pago, unTotal)
            ' Read before CerrarComprobanteFiscal and later saved alongside the numbers taken from
            ' the subtotal reply.
            UltimaFactura = ImpresoraHasar.UltimoDocumentoFiscalBC

            ImpresoraHasar.CerrarComprobanteFiscal()
            ImpresoraHasar.Finalizar()

            ' Runs only after the printer has been closed and Finalizar called, so a printing
            ' failure never saves invoice data.
            Guardo_Datos_de_Factura(unaVenta.factura_numero, NumeroZ, NumeroFactura, UltimaFactura, "FACTURA B", "", "", "")
            ImprimoFacturaB = True
        Catch eError As Exception
            ImprimoFacturaB = False
            MsgBox("Se produjo el siguiente error al imprimir la factura B" + vbCrLf + vbCrLf + eError.Message, MsgBoxStyle.Critical, "ATENCION")
        End Try

    End Function

    ''' <summary>
    ''' Same sequence as ImprimoFacturaB, except that it sends the customer's document type as the
    ''' fixed "CUIT", opens TICKET_FACTURA_A, reads UltimoDocumentoFiscalA, and saves with the label
    ''' "FACTURA A".
    ''' </summary>
    Public Function ImprimoFacturaA(ByVal unaVenta As VENTAS_Class, ByVal unaGrilla As DataGridView) As Boolean
        Dim cmd As New OdbcCommand
        cmd.Connection = class_ConexionODBC.CONN

        Dim i As Integer
        Dim unIVA As Double
        Dim NumeroFactura As String
        Dim NumeroZ As String
        Dim UltimaFactura As String
        Try
            ' PREPARANDO ENCABEZADOS
            InicializoHASAR()
            ' PASANDO LOS DATOS DEL CLIENTE
            ImpresoraHasar.DatosCliente(Left(unaVenta.cliente_desc_venta, 40), unaVenta.cliente_cuit, TipoDocumento_Cliente("CUIT"), CategoriaIVA_Cliente(unaVenta.cliente_iva_venta), Left(unaVenta.cliente_dir_venta, 40))
            ' ABRIENDO EL COMPROBANTE FISCAL
            ImpresoraHasar.AbrirComprobanteFiscal(TICKET_FACTURA_A)
            ' INGRESANDO LOS PRODUCTOS
            For i = 0 To unaGrilla.Rows.Count - 1
                unIVA = Producto_IVA(unaGrilla.Item(vcol_codigo, i).Value)
                ImpresoraHasar.ImprimirItem(Left(unaGrilla.Item(vcol_descrip, i).Value, 40), unaGrilla.Item(vcol_cant, i).Value, unaGrilla.Item(vcol_punit, i).Value, unIVA, 0)
            Next
            ImpresoraHasar.Subtotal(False)
            NumeroZ = ImpresoraHasar.Respuesta(4)
            ' On the A path as well, these reads must stay immediately after Subtotal so that they
            ' take that call's reply.
            NumeroFactura = ImpresoraHasar.Respuesta(5)

            Dim unTotal As Double
            unTotal = unaVenta.total_venta

            ImpresoraHasar.ImprimirPago(unaVenta.forma_de_pago, unTotal)
            UltimaFactura = ImpresoraHasar.UltimoDocumentoFiscalA

            ImpresoraHasar.CerrarComprobanteFiscal()
            ImpresoraHasar.Finalizar()

            Guardo_Datos_de_Factura(unaVenta.factura_numero, NumeroZ, NumeroFactura, UltimaFactura, "FACTURA A", "", "", "")
            ImprimoFacturaA = True
        Catch eError As Exception
            ImprimoFacturaA = False
            ' This message adds that the invoice was processed but not printed.
            MsgBox("Se produjo el siguiente error al imprimir la factura A" + vbCrLf + vbCrLf + eError.Message + vbCrLf + vbCrLf + "La factura fue procesada pero NO fue impresa.", MsgBoxStyle.Critical, "ATENCION")
        End Try

    End Function

    ''' <summary>
    ''' Credit note sequence: the original invoice number is set as the reference document, and a
    ''' non-fiscal document (DNFH) is opened and later closed with CerrarDNFH instead of the
    ''' fiscal-document calls. The customer document type is fixed as "CUIT".
    ''' </summary>
    Public Function ImprimoNOTACREDITO_A(ByVal unaVenta As VENTAS_Class, ByVal unaGrilla As DataGridView, ByVal unNroFacturaOriginal As String) As Boolean
        Dim cmd As New OdbcCommand

        Dim i As Integer
        Dim unIVA As Double
        Dim NumeroFactura As String
        Dim NumeroZ As String
        Dim UltimaNotaCredito As String
        Try
            ' PREPARANDO ENCABEZADOS
            InicializoHASAR()
            ' PASANDO LOS DATOS DEL CLIENTE
            ImpresoraHasar.DatosCliente(Left(unaVenta.cliente_desc_venta, 40), unaVenta.cliente_cuit, TipoDocumento_Cliente("CUIT"), CategoriaIVA_Cliente(unaVenta.cliente_iva_venta), Left(unaVenta.cliente_dir_venta, 40))
            ' Reference slot 1 must be filled before AbrirDNFH, because the note is opened right
            ' after it.
            ImpresoraHasar.DocumentoDeReferencia(1) = unNroFacturaOriginal
            ImpresoraHasar.AbrirDNFH(NOTA_CREDITO_A)
            ' INGRESANDO LOS PRODUCTOS
            For i = 0 To unaGrilla.Rows.Count - 1
                unIVA = Producto_IVA(unaGrilla.Item(vcol_codigo, i).Value)
                ImpresoraHasar.ImprimirItem(Left(unaGrilla.Item(vcol_descrip, i).Value, 40), unaGrilla.Item(vcol_cant, i).Value, unaGrilla.Item(vcol_punit, i).Value, unIVA, 0)
            Next
            ImpresoraHasar.Subtotal(False)
            NumeroZ = ImpresoraHasar.Respuesta(4)
            NumeroFactura = ImpresoraHasar.Respuesta(5)

            Dim unTotal As Double
            unTotal = unaVenta.total_venta

            ImpresoraHasar.ImprimirPago(unaVenta.forma_de_pago, unTotal)
            ' The last type A credit note number, read before CerrarDNFH.
            UltimaNotaCredito = ImpresoraHasar.UltimaNotaCreditoA

            ImpresoraHasar.CerrarDNFH()
            ImpresoraHasar.Finalizar()

            ' Unlike the invoice save, this call also receives the grid, so the saved credit note
            ' can include its items.
            Guardo_Nota_de_Credito(unaVenta.factura_numero, NumeroZ, NumeroFactura, UltimaNotaCredito, "NOTA CREDITO A", unaGrilla, "", "", "")
            ImprimoNOTACREDITO_A = True
        Catch eError As Exception
            ImprimoNOTACREDITO_A = False
            MsgBox("Se produjo el siguiente error al generar la nota de credito A" + vbCrLf + vbCrLf + eError.Message + vbCrLf + vbCrLf + "La nota de credito NO fue generada.", MsgBoxStyle.Critical, "ATENCION")
        End Try

    End Function

    ''' <summary>
    ''' Mirrors ImprimoNOTACREDITO_A, but uses the customer's own document type, NOTA_CREDITO_B and
    ''' UltimaNotaCreditoBC, and saves with the label "NOTA CREDITO B".
    ''' </summary>
    Public Function ImprimoNOTACREDITO_B(ByVal unaVenta As VENTAS_Class, ByVal unaGrilla As DataGridView, ByVal unNroFacturaOriginal As String) As Boolean
        Dim cmd As New OdbcCommand

        Dim i As Integer
        Dim unIVA As Double
        Dim NumeroFactura As String
        Dim NumeroZ As String
        Dim UltimaNotaCredito As String
        Try
            ' PREPARANDO ENCABEZADOS
            InicializoHASAR()
            ' PASANDO LOS DATOS DEL CLIENTE

            ImpresoraHasar.DatosCliente(Left(unaVenta.cliente_desc_venta, 40), unaVenta.cliente_cuit, TipoDocumento_Cliente(unaVenta.cliente_tipo_doc), CategoriaIVA_Cliente(unaVenta.cliente_iva_venta), Left(unaVenta.cliente_dir_venta, 40))
            ' As on the A path, the original invoice reference is set before the note is opened.
            ImpresoraHasar.DocumentoDeReferencia(1) = unNroFacturaOriginal
            ImpresoraHasar.AbrirDNFH(NOTA_CREDITO_B)
            ' INGRESANDO LOS PRODUCTOS
            For i = 0 To unaGrilla.Rows.Count - 1
                unIVA = Producto_IVA(unaGrilla.Item(vcol_codigo, i).Value)
                ImpresoraHasar.ImprimirItem(Left(unaGrilla.Item(vcol_descrip, i).Value, 40), unaGrilla.Item(vcol_cant, i).Value, unaGrilla.Item(vcol_punit, i).Value, unIVA, 0)
            Next
            ImpresoraHasar.Subtotal(False)
            NumeroZ = ImpresoraHasar.Respuesta(4)
            NumeroFactura = ImpresoraHasar.Respuesta(5)

            Dim unTotal As Double
            unTotal = unaVenta.total_venta

            ImpresoraHasar.ImprimirPago(unaVenta.forma_de_pago, unTotal)
            UltimaNotaCredito = ImpresoraHasar.UltimaNotaCreditoBC

            ImpresoraHasar.CerrarDNFH()
            ImpresoraHasar.Finalizar()

            Guardo_Nota_de_Credito(unaVenta.factura_numero, NumeroZ, NumeroFactura, UltimaNotaCredito, "NOTA CREDITO B", unaGrilla, "", "", "")
            ImprimoNOTACREDITO_B = True
        Catch eError As Exception
            ImprimoNOTACREDITO_B = False
            ' Any failure in the printer sequence or the save lands here and returns False.
            MsgBox("Se produjo el siguiente error al imprimir la factura B" + vbCrLf + vbCrLf + eError.Message, MsgBoxStyle.Critical, "ATENCION")
        End Try

    End Function
    
End Module
