' Sustituto del componente COM "WSAA" (el cliente del Web Service de Autenticacion y Autorizacion
' de AFIP, que firma con el certificado del comercio y pide el ticket de acceso a los servidores de
' AFIP; ni el componente ni el servicio se pueden obtener aqui). Solo tiene lo que usa
' FacturaElectronica.vb, que lo crea con CreateObject("WSAA").
' No firma ni se conecta: el TRA, el mensaje "firmado" y el ticket de acceso (TA) son XML que arma,
' lee y fecha el mismo; el TA vence cuando vence el TRA que lo pidio.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Xml

<ComVisible(True), ProgId("WSAA")>
Public Class WSAA

    Private Const FormatoFecha As String = "yyyy-MM-ddTHH:mm:sszzz"

    Private vXml As XmlDocument

    Public ReadOnly Property Version As String = "WSAA sustituto 1.0"
    Public Property Token As String = ""
    Public Property Sign As String = ""
    Public Property Excepcion As String = ""
    Public Property Traceback As String = ""

    ''' <summary>Ticket de Requerimiento de Acceso para el servicio, valido unosSegundos desde ahora.</summary>
    Public Function CreateTRA(ByVal unServicio As String, ByVal unosSegundos As Integer) As String
        Dim ahora As DateTimeOffset = DateTimeOffset.Now
        Return "<?xml version=""1.0"" encoding=""UTF-8""?><loginTicketRequest version=""1.0""><header>" & _
               "<uniqueId>" & CStr(CLng(ahora.ToUnixTimeSeconds())) & "</uniqueId>" & _
               "<generationTime>" & ahora.AddMinutes(-10).ToString(FormatoFecha, CultureInfo.InvariantCulture) & "</generationTime>" & _
               "<expirationTime>" & ahora.AddSeconds(unosSegundos).ToString(FormatoFecha, CultureInfo.InvariantCulture) & "</expirationTime>" & _
               "</header><service>" & Escapo(unServicio) & "</service></loginTicketRequest>"
    End Function

    ''' <summary>El "CMS": el TRA en Base64 dentro de un XML que nombra el certificado (no hay firma real).</summary>
    Public Function SignTRA(ByVal unTRA As String, ByVal unCertificado As String, ByVal unaClave As String) As String
        Return "<cms certificado=""" & Escapo(unCertificado) & """>" & Convert.ToBase64String(Encoding.UTF8.GetBytes(unTRA)) & "</cms>"
    End Function

    Public Function Conectar(ByVal unCache As String, ByVal unWsdl As String, ByVal unProxy As String) As Boolean
        Return True
    End Function

    ''' <summary>Lee el TRA del mensaje y devuelve el TA con el token y el sign, fechado como el TRA.</summary>
    Public Function LoginCMS(ByVal unCMS As String) As String
        Dim tra As New XmlDocument
        Try
            Dim cms As New XmlDocument
            cms.LoadXml(unCMS)
            tra.LoadXml(Encoding.UTF8.GetString(Convert.FromBase64String(cms.DocumentElement.InnerText)))
        Catch ex As Exception
            Excepcion = "El mensaje firmado (CMS) no es valido"
            Traceback = ex.Message
            Throw New Exception(Excepcion, ex)
        End Try
        Dim vence As String = Etiqueta(tra, "expirationTime")
        If DateTimeOffset.Parse(vence, CultureInfo.InvariantCulture) < DateTimeOffset.Now Then
            Excepcion = "El TRA esta vencido: " & vence
            Traceback = "LoginCMS"
            Throw New Exception(Excepcion)
        End If
        Token = Convert.ToBase64String(Guid.NewGuid().ToByteArray())
        Sign = Convert.ToBase64String(Guid.NewGuid().ToByteArray())
        Dim ta As String = "<?xml version=""1.0"" encoding=""UTF-8""?><loginTicketResponse version=""1.0""><header>" & _
               "<source>CN=wsaa</source><destination>" & Escapo(Etiqueta(tra, "service")) & "</destination>" & _
               "<uniqueId>" & Etiqueta(tra, "uniqueId") & "</uniqueId>" & _
               "<generationTime>" & DateTimeOffset.Now.ToString(FormatoFecha, CultureInfo.InvariantCulture) & "</generationTime>" & _
               "<expirationTime>" & vence & "</expirationTime>" & _
               "</header><credentials><token>" & Token & "</token><sign>" & Sign & "</sign></credentials></loginTicketResponse>"
        AnalizarXml(ta)
        Return ta
    End Function

    Public Function AnalizarXml(ByVal unXml As String) As Boolean
        Try
            vXml = New XmlDocument
            vXml.LoadXml(unXml)
            Return True
        Catch ex As Exception
            vXml = Nothing
            Excepcion = "XML no valido"
            Traceback = ex.Message
            Return False
        End Try
    End Function

    Public Function ObtenerTagXml(ByVal unaEtiqueta As String) As String
        If vXml Is Nothing Then Return ""
        Return Etiqueta(vXml, unaEtiqueta)
    End Function

    ''' <summary>True si el XML analizado no tiene vencimiento o ya vencio.</summary>
    Public Function Expirado() As Boolean
        Dim vence As String = ObtenerTagXml("expirationTime")
        If vence = "" Then Return True
        Return DateTimeOffset.Parse(vence, CultureInfo.InvariantCulture) < DateTimeOffset.Now
    End Function

    Private Function Etiqueta(ByVal unXml As XmlDocument, ByVal unNombre As String) As String
        Dim nodos As XmlNodeList = unXml.GetElementsByTagName(unNombre)
        If nodos.Count = 0 Then Return ""
        Return nodos(0).InnerText
    End Function

    Private Function Escapo(ByVal unTexto As String) As String
        Return System.Security.SecurityElement.Escape(If(unTexto, ""))
    End Function

End Class
