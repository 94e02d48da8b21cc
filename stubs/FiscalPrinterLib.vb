' Sustituto de la biblioteca COM FiscalPrinterLib.HASAR (el control de la impresora fiscal Hasar,
' un dispositivo que no se obtiene de ningun registro). Solo tiene lo que usa LIBRERIA_FISCAL_HASAR.vb.
' En lugar de imprimir, agrega cada comprobante y cada cierre Z como lineas de texto a
' hasar_fiscal.txt, junto al programa, y guarda los contadores en hasar_contadores.txt, tambien
' junto al programa, para que la numeracion siga entre ejecuciones. Como la impresora real, rechaza
' con una excepcion los comandos fuera de orden.
Imports System.Globalization
Imports System.IO

Namespace FiscalPrinterLib

    Public Class HASAR

        Private Shared ReadOnly ArchivoTickets As String = AppDomain.CurrentDomain.BaseDirectory & "hasar_fiscal.txt"
        Private Shared ReadOnly ArchivoContadores As String = AppDomain.CurrentDomain.BaseDirectory & "hasar_contadores.txt"

        ' Contadores A, BC, NCA, NCBC y Z, y los acumulados desde el ultimo cierre Z.
        Private vContadores As New Dictionary(Of String, Double)
        Private vRespuesta As New Dictionary(Of Integer, String)
        Private vReferencia As New Dictionary(Of Integer, String)
        Private vLineas As New List(Of String)
        Private vCliente As String = ""

        Private vComenzado As Boolean = False
        Private vAbierto As Boolean = False
        Private vEsDNFH As Boolean
        Private vTipo As Integer
        Private vClase As String
        Private vNumero As Long
        Private vTotal As Double
        Private vIva As Double

        ''' <summary>
        ''' Puerto and Modelo are kept but never read in this stub, whereas the real Hasar control
        ''' uses them to pick the serial port and the printer model it talks to.
        ''' </summary>
        Public Property Puerto() As Integer
        Public Property Modelo() As Integer
        ' False: los precios de ImprimirItem ya incluyen el IVA.
        Public Property PrecioBase() As Boolean

        ''' <summary>
        ''' Here Comenzar only reloads the counters from hasar_contadores.txt, whereas the real
        ''' control opens communication with the printer on Puerto at this point.
        ''' </summary>
        Public Sub Comenzar()
            CargoContadores()
            vComenzado = True
        End Sub

        Public Sub Finalizar()
            vComenzado = False
        End Sub

        Public Sub TratarDeCancelarTodo()
            VerificoComenzado()
            ' El comprobante cancelado no consume numero.
            LimpioDocumento()
        End Sub

        Public Sub DatosCliente(ByVal unNombre As String, ByVal unDocumento As String, ByVal unTipoDoc As Integer, ByVal unaRespIva As Integer, ByVal unaDireccion As String)
            VerificoComenzado()
            If vAbierto Then Throw New Exception("Impresora fiscal: los datos del cliente deben enviarse antes de abrir el comprobante.")
            vCliente = "CLIENTE: " & unNombre & " | DOC (" & unTipoDoc & "): " & unDocumento & " | IVA (" & unaRespIva & ") | " & unaDireccion
        End Sub

        Public WriteOnly Property DocumentoDeReferencia(ByVal unIndice As Integer) As String
            Set(ByVal value As String)
                vReferencia(unIndice) = value
            End Set
        End Property

        Public Sub AbrirComprobanteFiscal(ByVal unTipo As Integer)
            AbroDocumento(unTipo, False)
        End Sub

        Public Sub AbrirDNFH(ByVal unTipo As Integer)
            AbroDocumento(unTipo, True)
        End Sub

        Public Sub ImprimirItem(ByVal unaDescripcion As String, ByVal unaCantidad As Double, ByVal unPrecio As Double, ByVal unIva As Double, ByVal unImpInterno As Double)
            VerificoAbierto()
            ' Los impuestos internos no se calculan (el programa siempre envia 0).
            Dim unImporte As Double = unaCantidad * unPrecio
            If PrecioBase Then unImporte = unImporte * (1 + unIva / 100)
            vTotal += unImporte
            vIva += unImporte - unImporte / (1 + unIva / 100)
            vLineas.Add(unaDescripcion & "  " & unaCantidad & " x " & Format(unPrecio, "0.00") & "  (" & unIva & "%)  " & Format(unImporte, "0.00"))
        End Sub

        Public Sub Subtotal(ByVal unImprimir As Boolean)
            VerificoAbierto()
            ' Respuesta(4) es el total y Respuesta(5) el IVA, en el formato de la cultura actual para
            ' que el programa los lea de vuelta como numeros.
            vRespuesta.Clear()
            vRespuesta(4) = Math.Round(vTotal, 2).ToString("0.00", CultureInfo.CurrentCulture)
            vRespuesta(5) = Math.Round(vIva, 2).ToString("0.00", CultureInfo.CurrentCulture)
            If unImprimir Then vLineas.Add("SUBTOTAL  " & Format(vTotal, "0.00"))
        End Sub

        Public ReadOnly Property Respuesta(ByVal unIndice As Integer) As String
            Get
                Dim unValor As String = ""
                vRespuesta.TryGetValue(unIndice, unValor)
                Return unValor
            End Get
        End Property

        Public Sub ImprimirPago(ByVal unTexto As String, ByVal unMonto As Double)
            VerificoAbierto()
            vLineas.Add("PAGO " & unTexto & "  " & Format(unMonto, "0.00"))
        End Sub

        ' Mientras un comprobante esta abierto, su contador ya muestra el numero que lleva.
        Public ReadOnly Property UltimoDocumentoFiscalA() As Long
            Get
                Return Ultimo("A")
            End Get
        End Property

        Public ReadOnly Property UltimoDocumentoFiscalBC() As Long
            Get
                Return Ultimo("BC")
            End Get
        End Property

        Public ReadOnly Property UltimaNotaCreditoA() As Long
            Get
                Return Ultimo("NCA")
            End Get
        End Property

        Public ReadOnly Property UltimaNotaCreditoBC() As Long
            Get
                Return Ultimo("NCBC")
            End Get
        End Property

        Public Sub CerrarComprobanteFiscal()
            CierroDocumento(False)
        End Sub

        Public Sub CerrarDNFH()
            CierroDocumento(True)
        End Sub

        Public Sub ReporteZ()
            VerificoComenzado()
            If vAbierto Then Throw New Exception("Impresora fiscal: no se puede hacer el cierre Z con un comprobante abierto.")
            vContadores("Z") = Contador("Z") + 1
            Dim unReporte As New List(Of String)
            unReporte.Add("==== CIERRE Z Nro " & Format(Contador("Z"), "0000") & " - " & Format(Now, "dd/MM/yyyy HH:mm:ss") & " ====")
            unReporte.Add("COMPROBANTES: " & Contador("ZDocumentos"))
            unReporte.Add("VENTAS: " & Format(Contador("ZVentas"), "0.00") & "  IVA: " & Format(Contador("ZIva"), "0.00"))
            unReporte.Add("NOTAS DE CREDITO: " & Format(Contador("ZNotasCredito"), "0.00"))
            unReporte.Add("")
            vContadores("ZDocumentos") = 0
            vContadores("ZVentas") = 0
            vContadores("ZIva") = 0
            vContadores("ZNotasCredito") = 0
            File.AppendAllLines(ArchivoTickets, unReporte)
            GuardoContadores()
        End Sub

        Private Sub AbroDocumento(ByVal unTipo As Integer, ByVal esDNFH As Boolean)
            VerificoComenzado()
            If vAbierto Then Throw New Exception("Impresora fiscal: ya hay un comprobante abierto.")
            vTipo = unTipo
            vEsDNFH = esDNFH
            Select Case unTipo
                Case 82
                    vClase = "NCA"
                Case 83
                    vClase = "NCBC"
                Case 65, 48, 97, 68
                    vClase = "A"
                Case Else
                    vClase = "BC"
            End Select
            vNumero = CLng(Contador(vClase)) + 1
            vTotal = 0
            vIva = 0
            vRespuesta.Clear()
            vLineas.Clear()
            vAbierto = True
        End Sub

        Private Sub CierroDocumento(ByVal esDNFH As Boolean)
            VerificoAbierto()
            If vEsDNFH <> esDNFH Then Throw New Exception("Impresora fiscal: el comprobante abierto no se cierra con este comando.")
            Dim unTicket As New List(Of String)
            unTicket.Add("==== " & NombreDocumento(vTipo) & " Nro " & Format(vNumero, "00000000") & " - " & Format(Now, "dd/MM/yyyy HH:mm:ss") & " ====")
            If vCliente <> "" Then unTicket.Add(vCliente)
            For Each unaRef As KeyValuePair(Of Integer, String) In vReferencia
                unTicket.Add("REFERENCIA " & unaRef.Key & ": " & unaRef.Value)
            Next
            unTicket.AddRange(vLineas)
            unTicket.Add("TOTAL  " & Format(vTotal, "0.00") & "  (IVA " & Format(vIva, "0.00") & ")")
            unTicket.Add("")
            File.AppendAllLines(ArchivoTickets, unTicket)

            vContadores(vClase) = vNumero
            vContadores("ZDocumentos") = Contador("ZDocumentos") + 1
            If vTipo = 82 Or vTipo = 83 Then
                vContadores("ZNotasCredito") = Contador("ZNotasCredito") + vTotal
            Else
                vContadores("ZVentas") = Contador("ZVentas") + vTotal
                vContadores("ZIva") = Contador("ZIva") + vIva
            End If
            GuardoContadores()
            LimpioDocumento()
        End Sub

        Private Function NombreDocumento(ByVal unTipo As Integer) As String
            Select Case unTipo
                Case 65
                    Return "TIQUE FACTURA A"
                Case 66
                    Return "TIQUE FACTURA B"
                Case 82
                    Return "NOTA DE CREDITO A"
                Case 83
                    Return "NOTA DE CREDITO B"
                Case Else
                    Return "COMPROBANTE " & unTipo
            End Select
        End Function

        Private Sub LimpioDocumento()
            vAbierto = False
            vLineas.Clear()
            vReferencia.Clear()
            vCliente = ""
        End Sub

        Private Function Ultimo(ByVal unaClase As String) As Long
            VerificoComenzado()
            If vAbierto AndAlso vClase = unaClase Then Return vNumero
            Return CLng(Contador(unaClase))
        End Function

        Private Sub VerificoComenzado()
            If Not vComenzado Then Throw New Exception("Impresora fiscal: no se inicio la comunicacion (falta Comenzar).")
        End Sub

        Private Sub VerificoAbierto()
            VerificoComenzado()
            If Not vAbierto Then Throw New Exception("Impresora fiscal: no hay un comprobante abierto.")
        End Sub

        Private Function Contador(ByVal unaClave As String) As Double
            Dim unValor As Double = 0
            vContadores.TryGetValue(unaClave, unValor)
            Return unValor
        End Function

        ' Formato del archivo: una linea "clave=valor" por contador, con punto decimal.
        Private Sub CargoContadores()
            vContadores.Clear()
            If Not File.Exists(ArchivoContadores) Then Exit Sub
            For Each unaLinea As String In File.ReadAllLines(ArchivoContadores)
                Dim partes() As String = unaLinea.Split("="c)
                If partes.Length = 2 Then vContadores(partes(0)) = Double.Parse(partes(1), CultureInfo.InvariantCulture)
            Next
        End Sub

        Private Sub GuardoContadores()
            Dim unasLineas As New List(Of String)
            For Each unPar As KeyValuePair(Of String, Double) In vContadores
                unasLineas.Add(unPar.Key & "=" & unPar.Value.ToString("R", CultureInfo.InvariantCulture))
            Next
            File.WriteAllLines(ArchivoContadores, unasLineas)
        End Sub

    End Class

End Namespace
