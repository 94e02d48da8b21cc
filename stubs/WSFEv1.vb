' Sustituto del componente COM "WSFEv1" (el cliente del Web Service de Factura Electronica de
' Mercado Interno de AFIP, que pide el CAE de cada comprobante a los servidores de AFIP; ni el
' componente ni el servicio se pueden obtener aqui). Solo tiene lo que usa FacturaElectronica.vb,
' que lo crea con CreateObject("WSFEv1").
' Hace de servicio: guarda por tipo de comprobante y punto de venta el ultimo numero autorizado (en
' wsfev1_ultimos.txt, junto al programa), y CAESolicitar revisa el pedido (que sea el numero
' siguiente, que el total sea neto + IVA + los demas importes y que las lineas de IVA sumen el neto y
' el IVA) y lo autoriza (Resultado "A", CAE de 14 digitos, vencimiento a diez dias) o lo rechaza
' (Resultado "R", con el motivo en ErrMsg u Obs).
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("WSFEv1")>
Public Class WSFEv1

    Private Shared ReadOnly ArchivoUltimos As String = AppDomain.CurrentDomain.BaseDirectory & "wsfev1_ultimos.txt"
    Private Shared ReadOnly Azar As New Random

    ' Comprobante armado por CrearFactura y AgregarIva.
    Private vTipo, vPtoVta, vDocTipo, vDocNro, vFecha As String
    Private vDesde, vHasta As Long
    Private vTotal, vNoGravado, vNeto, vIva, vTributos, vExento As Double
    Private vAlicuotas As New List(Of String)
    Private vBases As Double
    Private vImportesIva As Double

    Public ReadOnly Property Version As String = "WSFEv1 sustituto 1.0"
    Public ReadOnly Property InstallDir As String = AppDomain.CurrentDomain.BaseDirectory
    Public Property Token As String = ""
    Public Property Sign As String = ""
    Public Property Cuit As String = ""
    Public Property Reprocesar As Boolean
    Public Property DebugLog As String = ""
    Public Property Traceback As String = ""
    Public Property AppServerStatus As String = ""
    Public Property DbServerStatus As String = ""
    Public Property AuthServerStatus As String = ""
    Public Property XmlRequest As String = ""
    Public Property XmlResponse As String = ""
    Public Property Resultado As String = ""
    Public Property CbteNro As Long
    Public Property EmisionTipo As String = ""
    Public Property Vencimiento As String = ""
    Public Property Reproceso As String = ""
    Public Property Obs As String = ""
    Public Property ErrMsg As String = ""

    Public Function Conectar(ByVal unCache As String, ByVal unWsdl As String, ByVal unProxy As String) As Boolean
        Return True
    End Function

    Public Sub Dummy()
        AppServerStatus = "OK"
        DbServerStatus = "OK"
        AuthServerStatus = "OK"
    End Sub

    ''' <summary>El ultimo numero autorizado para el tipo y punto de venta, o "" si no hay ninguno.</summary>
    Public Function CompUltimoAutorizado(ByVal unTipo As String, ByVal unPtoVta As String) As String
        Dim ultimos As Dictionary(Of String, Long) = LeoUltimos()
        Dim unNumero As Long
        If ultimos.TryGetValue(Clave(unTipo, unPtoVta), unNumero) Then Return CStr(unNumero)
        Return ""
    End Function

    Public Function CrearFactura(ByVal unConcepto As Integer, ByVal unDocTipo As String, ByVal unDocNro As String, ByVal unTipo As String, ByVal unPtoVta As String, ByVal unDesde As Long, ByVal unHasta As Long, ByVal unTotal As String, ByVal unNoGravado As String, ByVal unNeto As String, ByVal unIva As String, ByVal unosTributos As String, ByVal unExento As String, ByVal unaFecha As String, ByVal unVtoPago As String, ByVal unServDesde As String, ByVal unServHasta As String, ByVal unaMoneda As String, ByVal unaCotizacion As String) As Boolean
        vTipo = unTipo
        vPtoVta = unPtoVta
        vDocTipo = unDocTipo
        vDocNro = unDocNro
        vFecha = unaFecha
        vDesde = unDesde
        vHasta = unHasta
        vTotal = Importe(unTotal)
        vNoGravado = Importe(unNoGravado)
        vNeto = Importe(unNeto)
        vIva = Importe(unIva)
        vTributos = Importe(unosTributos)
        vExento = Importe(unExento)
        vAlicuotas.Clear()
        vBases = 0
        vImportesIva = 0
        Return True
    End Function

    Public Function AgregarIva(ByVal unId As Integer, ByVal unaBase As String, ByVal unImporte As String) As Boolean
        vAlicuotas.Add("<AlicIva><Id>" & unId & "</Id><BaseImp>" & unaBase & "</BaseImp><Importe>" & unImporte & "</Importe></AlicIva>")
        vBases += Importe(unaBase)
        vImportesIva += Importe(unImporte)
        Return True
    End Function

    ''' <summary>Revisa el comprobante armado y devuelve su CAE, o "" si lo rechaza.</summary>
    Public Function CAESolicitar() As String
        Dim errores As New List(Of String)
        Dim observaciones As New List(Of String)
        Dim ultimos As Dictionary(Of String, Long) = LeoUltimos()
        Dim ultimo As Long = 0
        ultimos.TryGetValue(Clave(vTipo, vPtoVta), ultimo)

        If Token = "" Or Sign = "" Then errores.Add("600: No se recibio el ticket de acceso (Token y Sign)")
        If vDesde <> ultimo + 1 Or vHasta <> vDesde Then
            errores.Add("10016: El numero de comprobante " & vDesde & " no es el proximo a autorizar (" & (ultimo + 1) & ")")
        End If
        If Math.Round(vTotal - (vNoGravado + vNeto + vExento + vTributos + vIva), 2) <> 0 Then
            observaciones.Add("10048: El importe total " & vTotal & " no es la suma del neto, no gravado, exento, tributos e IVA (" & (vNoGravado + vNeto + vExento + vTributos + vIva) & ")")
        End If
        If Math.Round(vImportesIva - vIva, 2) <> 0 Then
            observaciones.Add("10051: Los importes de las alicuotas de IVA suman " & vImportesIva & " y el IVA informado es " & vIva)
        End If
        If Math.Round(vBases - vNeto, 2) <> 0 Then
            observaciones.Add("10049: Las bases imponibles de IVA suman " & vBases & " y el neto informado es " & vNeto)
        End If

        Dim unCAE As String = ""
        CbteNro = vDesde
        EmisionTipo = "CAE"
        Reproceso = "N"
        ErrMsg = String.Join("; ", errores)
        Obs = String.Join("; ", observaciones)
        If errores.Count = 0 And observaciones.Count = 0 Then
            Resultado = "A"
            unCAE = Format(Now, "yyMMddHHmmss") & Format(Azar.Next(0, 100), "00")
            Vencimiento = Format(Now.AddDays(10), "yyyyMMdd")
            ultimos(Clave(vTipo, vPtoVta)) = vDesde
            GuardoUltimos(ultimos)
        Else
            Resultado = "R"
            Vencimiento = ""
        End If

        XmlRequest = "<FECAESolicitar><Auth><Cuit>" & Cuit & "</Cuit></Auth><FeCabReq><CantReg>1</CantReg><PtoVta>" & vPtoVta & "</PtoVta><CbteTipo>" & vTipo & "</CbteTipo></FeCabReq>" & _
                     "<FECAEDetRequest><DocTipo>" & vDocTipo & "</DocTipo><DocNro>" & vDocNro & "</DocNro><CbteDesde>" & vDesde & "</CbteDesde><CbteHasta>" & vHasta & "</CbteHasta><CbteFch>" & vFecha & "</CbteFch>" & _
                     "<ImpTotal>" & vTotal & "</ImpTotal><ImpNeto>" & vNeto & "</ImpNeto><ImpIVA>" & vIva & "</ImpIVA><Iva>" & String.Join("", vAlicuotas) & "</Iva></FECAEDetRequest></FECAESolicitar>"
        XmlResponse = "<FECAESolicitarResult><Resultado>" & Resultado & "</Resultado><CbteDesde>" & vDesde & "</CbteDesde><CAE>" & unCAE & "</CAE><CAEFchVto>" & Vencimiento & "</CAEFchVto>" & _
                      "<Obs>" & Obs & "</Obs><Errors>" & ErrMsg & "</Errors></FECAESolicitarResult>"
        Return unCAE
    End Function

    Private Function Clave(ByVal unTipo As String, ByVal unPtoVta As String) As String
        Return CInt(Val(unTipo)) & "-" & CInt(Val(unPtoVta))
    End Function

    ' Los importes llegan como texto, con punto o coma decimal.
    Private Function Importe(ByVal unTexto As String) As Double
        Return Double.Parse(Replace(unTexto, ",", "."), CultureInfo.InvariantCulture)
    End Function

    ' Formato del archivo: una linea "tipo-ptovta=numero" por comprobante.
    Private Function LeoUltimos() As Dictionary(Of String, Long)
        Dim ultimos As New Dictionary(Of String, Long)
        If Not File.Exists(ArchivoUltimos) Then Return ultimos
        For Each unaLinea As String In File.ReadAllLines(ArchivoUltimos)
            Dim partes() As String = unaLinea.Split("="c)
            If partes.Length = 2 Then ultimos(partes(0)) = CLng(partes(1))
        Next
        Return ultimos
    End Function

    Private Sub GuardoUltimos(ByVal unosUltimos As Dictionary(Of String, Long))
        Dim lineas As New List(Of String)
        For Each unPar As KeyValuePair(Of String, Long) In unosUltimos
            lineas.Add(unPar.Key & "=" & unPar.Value)
        Next
        File.WriteAllLines(ArchivoUltimos, lineas)
    End Sub

End Class
