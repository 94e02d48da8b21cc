Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsfev1

    ''' <summary>
    ''' Credentials sent as the first wrapped parameter of FECAESolicitar. The three values are
    ''' stored exactly as given and nothing here checks them, so a missing or wrong value is only
    ''' reported by the service, not by this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEAuthRequest

#Region " Variables locales "
        ''' <summary>
        ''' A String left as Nothing is left out of the message by the XmlSerializer, while an empty
        ''' string is written as an empty element, so the service receives two different inputs for
        ''' what may look like the same blank value.
        ''' </summary>
        Private tokenField As String

        Private signField As String

        ''' <summary>
        ''' Long rather than Integer. Integer stops at 2,147,483,647, so any 11-digit number such as
        ''' 12345678901 would overflow it, while Long reaches past nine quintillion. As a value type
        ''' it is always written, and it goes out as 0 if it was never set.
        ''' </summary>
        Private cuitField As Long
#End Region

        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set(ByVal value As String)
                Me.tokenField = value
            End Set
        End Property

        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set(ByVal value As String)
                Me.signField = value
            End Set
        End Property

        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set(ByVal value As Long)
                Me.cuitField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One item of the list returned in FEPaisResponse. Id is a Short, so the serializer can only
    ''' read values from -32,768 to 32,767. A reply that holds 40000 here does not fail just this
    ''' item: deserialization of the whole reply throws an InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class PaisTipo

#Region " Variables locales "
        Private idField As Short

        Private descField As String
#End Region

        Public Property Id() As Short
            Get
                Return Me.idField
            End Get
            Set(ByVal value As Short)
                Me.idField = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(ByVal value As String)
                Me.descField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Reply shape shared by the list lookups: ResultGet holds the items, and Errors and Events
    ''' hold service messages. Any of the three comes back Nothing when the reply omits that
    ''' element, because the serializer does not substitute empty arrays, so check each one for
    ''' Nothing before reading Length or looping over it. Failures that the service reports in
    ''' Errors do not throw here; they are ordinary data the caller has to inspect.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEPaisResponse

#Region " Variables locales "
        ''' <summary>
        ''' Read from a ResultGet element whose children are PaisTipo elements, because the
        ''' serializer names array items after the item type. If the PaisTipo class were renamed,
        ''' the child name the serializer looks for would change too, so the existing children would
        ''' be skipped and the result would be an empty array.
        ''' </summary>
        Private resultGetField() As PaisTipo

        ''' <summary>
        ''' Err and Evt have the same two members but are separate types, so an Err() cannot be
        ''' assigned to an Events property or the reverse. Their item elements are read by the names
        ''' Err and Evt.
        ''' </summary>
        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As PaisTipo()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As PaisTipo)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One message from the service: an Integer Code and free-text Msg. Nothing here maps codes to
    ''' meanings. If an Err element lacks its Code child, Code reads as 0, which cannot be told
    ''' apart from a real code 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Err

#Region " Variables locales "
        Private codeField As Integer

        Private msgField As String
#End Region

        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set(ByVal value As Integer)
                Me.codeField = value
            End Set
        End Property

        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set(ByVal value As String)
                Me.msgField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same layout as Err, but a distinct XML type, so the serializer fills it only from elements
    ''' named Evt. The Events and Errors arrays in each response are read independently, so having
    ''' Events says nothing about whether Errors is present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Evt

#Region " Variables locales "
        Private codeField As Integer

        Private msgField As String
#End Region

        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set(ByVal value As Integer)
                Me.codeField = value
            End Set
        End Property

        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set(ByVal value As String)
                Me.msgField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Lookup item with an Integer Id. That is the same width as FECAEDetRequest.DocTipo, so an Id
    ''' taken from this list copies into a request without any conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DocTipo

#Region " Variables locales "
        Private idField As Integer

        Private descField As String

        ''' <summary>
        ''' Dates in these classes are Strings. The serializer copies them verbatim in both
        ''' directions, with no culture, format or time zone applied, and a missing element leaves
        ''' Nothing. Any date parsing or comparison falls to the caller.
        ''' </summary>
        Private fchDesdeField As String

        Private fchHastaField As String
#End Region

        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set(ByVal value As Integer)
                Me.idField = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(ByVal value As String)
                Me.descField = value
            End Set
        End Property

        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchDesdeField = value
            End Set
        End Property

        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set(ByVal value As String)
                Me.fchHastaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' List reply for DocTipo items with the same ResultGet, Errors and Events layout as
    ''' FEPaisResponse. What applies there about Nothing arrays and item naming holds here as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DocTipoResponse

#Region " Variables locales "
        Private resultGetField() As DocTipo

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As DocTipo()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As DocTipo)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Lookup item whose Integer Id matches the width of both FECAECabRequest.CbteTipo and
    ''' FECabResponse.CbteTipo, so values pass among the three without conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CbteTipo

#Region " Variables locales "
        Private idField As Integer

        Private descField As String

        Private fchDesdeField As String

        Private fchHastaField As String
#End Region

        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set(ByVal value As Integer)
                Me.idField = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(ByVal value As String)
                Me.descField = value
            End Set
        End Property

        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchDesdeField = value
            End Set
        End Property

        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set(ByVal value As String)
                Me.fchHastaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' List reply for CbteTipo items. If the reply has neither a ResultGet element nor an Errors
    ''' element, both properties read as Nothing at the same time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class CbteTipoResponse

#Region " Variables locales "
        Private resultGetField() As CbteTipo

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As CbteTipo()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As CbteTipo)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Lookup item whose Nro is a Short, while PtoVta in the request and response headers is an
    ''' Integer. Copying Nro into FECAECabRequest.PtoVta is a widening conversion and always works.
    ''' Converting an Integer PtoVta of 40000 back into a Short throws an OverflowException, because
    ''' Short tops out at 32,767.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class PtoVenta

#Region " Variables locales "
        Private nroField As Short

        Private emisionTipoField As String

        ''' <summary>
        ''' Bloqueado and FchBaja are Strings, not Boolean or Date, so the serializer accepts
        ''' whatever text the reply holds, and the caller must interpret it. Comparing against a
        ''' literal is case-sensitive under the default binary string comparison of the = operator.
        ''' </summary>
        Private bloqueadoField As String

        Private fchBajaField As String
#End Region

        Public Property Nro() As Short
            Get
                Return Me.nroField
            End Get
            Set(ByVal value As Short)
                Me.nroField = value
            End Set
        End Property

        Public Property EmisionTipo() As String
            Get
                Return Me.emisionTipoField
            End Get
            Set(ByVal value As String)
                Me.emisionTipoField = value
            End Set
        End Property

        Public Property Bloqueado() As String
            Get
                Return Me.bloqueadoField
            End Get
            Set(ByVal value As String)
                Me.bloqueadoField = value
            End Set
        End Property

        Public Property FchBaja() As String
            Get
                Return Me.fchBajaField
            End Get
            Set(ByVal value As String)
                Me.fchBajaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' List reply for PtoVenta items, built like FEPaisResponse. The Short limit on Nro applies to
    ''' every item, so a single out-of-range number fails the whole reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEPtoVentaResponse

#Region " Variables locales "
        Private resultGetField() As PtoVenta

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As PtoVenta()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As PtoVenta)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Lookup item whose Integer Id has the same width as FECAEDetRequest.Concepto.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class ConceptoTipo

#Region " Variables locales "
        Private idField As Integer

        Private descField As String

        Private fchDesdeField As String

        Private fchHastaField As String
#End Region

        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set(ByVal value As Integer)
                Me.idField = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(ByVal value As String)
                Me.descField = value
            End Set
        End Property

        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchDesdeField = value
            End Set
        End Property

        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set(ByVal value As String)
                Me.fchHastaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' List reply for ConceptoTipo items, built like FEPaisResponse. ResultGet, Errors and Events
    ''' may each be Nothing independently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class ConceptoTipoResponse

#Region " Variables locales "
        Private resultGetField() As ConceptoTipo

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As ConceptoTipo()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As ConceptoTipo)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Unlike the Integer and Short ids above, Id is a String here. Leading zeros or letters in the
    ''' reply are kept as sent, and any numeric use needs an explicit conversion done by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class OpcionalTipo

#Region " Variables locales "
        Private idField As String

        Private descField As String

        Private fchDesdeField As String

        Private fchHastaField As String
#End Region

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(ByVal value As String)
                Me.descField = value
            End Set
        End Property

        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchDesdeField = value
            End Set
        End Property

        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set(ByVal value As String)
                Me.fchHastaField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class OpcionalTipoResponse

#Region " Variables locales "
        Private resultGetField() As OpcionalTipo

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As OpcionalTipo()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As OpcionalTipo)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Id is a String. CInt applied to the text 5 gives 5. CInt of an empty string, or of letters,
    ''' throws an InvalidCastException. CInt of a Nothing String gives 0, so an Id that is missing
    ''' from the reply can quietly become 0 after conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class IvaTipo

#Region " Variables locales "
        Private idField As String

        Private descField As String

        Private fchDesdeField As String

        Private fchHastaField As String
#End Region

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(ByVal value As String)
                Me.descField = value
            End Set
        End Property

        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchDesdeField = value
            End Set
        End Property

        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set(ByVal value As String)
                Me.fchHastaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' List reply for IvaTipo items, built like FEPaisResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class IvaTipoResponse

#Region " Variables locales "
        Private resultGetField() As IvaTipo

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As IvaTipo()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As IvaTipo)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Lookup item whose String Id has the same type as Cotizacion.MonId and FECAEDetRequest.MonId,
    ''' so an id from this list copies into either without conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Moneda

#Region " Variables locales "
        Private idField As String

        Private descField As String

        Private fchDesdeField As String

        Private fchHastaField As String
#End Region

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(ByVal value As String)
                Me.descField = value
            End Set
        End Property

        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchDesdeField = value
            End Set
        End Property

        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set(ByVal value As String)
                Me.fchHastaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' List reply for Moneda items, built like FEPaisResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class MonedaResponse

#Region " Variables locales "
        Private resultGetField() As Moneda

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As Moneda()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As Moneda)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Lookup item whose Id is a Short, like PaisTipo.Id, so it has the same -32,768 to 32,767
    ''' limit on what a reply may carry without failing deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class TributoTipo

#Region " Variables locales "
        Private idField As Short

        Private descField As String

        Private fchDesdeField As String

        Private fchHastaField As String
#End Region

        Public Property Id() As Short
            Get
                Return Me.idField
            End Get
            Set(ByVal value As Short)
                Me.idField = value
            End Set
        End Property

        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(ByVal value As String)
                Me.descField = value
            End Set
        End Property

        Public Property FchDesde() As String
            Get
                Return Me.fchDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchDesdeField = value
            End Set
        End Property

        Public Property FchHasta() As String
            Get
                Return Me.fchHastaField
            End Get
            Set(ByVal value As String)
                Me.fchHastaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' List reply for TributoTipo items, built like FEPaisResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FETributoResponse

#Region " Variables locales "
        Private resultGetField() As TributoTipo

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As TributoTipo()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As TributoTipo)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Record made of a String MonId, the same type as Moneda.Id, a Double MonCotiz, and FchCotiz
    ''' as plain text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Cotizacion

#Region " Variables locales "
        Private monIdField As String

        ''' <summary>
        ''' A Double cannot hold most decimal fractions exactly. The serializer writes the shortest
        ''' text that reads back to the same Double, so 1.1 goes out as 1.1, but a value computed as
        ''' 0.1 + 0.2 goes out as 0.30000000000000004.
        ''' </summary>
        Private monCotizField As Double

        Private fchCotizField As String
#End Region

        Public Property MonId() As String
            Get
                Return Me.monIdField
            End Get
            Set(ByVal value As String)
                Me.monIdField = value
            End Set
        End Property

        Public Property MonCotiz() As Double
            Get
                Return Me.monCotizField
            End Get
            Set(ByVal value As Double)
                Me.monCotizField = value
            End Set
        End Property

        Public Property FchCotiz() As String
            Get
                Return Me.fchCotizField
            End Get
            Set(ByVal value As String)
                Me.fchCotizField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Unlike the list replies, ResultGet here is a single Cotizacion rather than an array, and the
    ''' children of its element are read straight into that one object. If the reply omits
    ''' ResultGet, it stays Nothing, and reading ResultGet.MonCotiz then throws a
    ''' NullReferenceException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECotizacionResponse

#Region " Variables locales "
        Private resultGetField As Cotizacion

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As Cotizacion
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value As Cotizacion)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Base record holding CAEA, FchProceso and PtoVta. The XmlInclude registers
    ''' FECAEASinMovResponse with the serializer. Wherever FECAEASinMov is declared, an element
    ''' carrying an xsi:type of the derived type is therefore read as an FECAEASinMovResponse, with
    ''' its extra members filled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEASinMovResponse))>  _
    Public Class FECAEASinMov

#Region " Variables locales "
        Private cAEAField As String

        Private fchProcesoField As String

        ''' <summary>
        ''' An Integer, the same width as the header PtoVta and wider than PtoVenta.Nro, so a Nro
        ''' copies in without loss.
        ''' </summary>
        Private ptoVtaField As Integer
#End Region

        Public Property CAEA() As String
            Get
                Return Me.cAEAField
            End Get
            Set(ByVal value As String)
                Me.cAEAField = value
            End Set
        End Property

        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set(ByVal value As String)
                Me.fchProcesoField = value
            End Set
        End Property

        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set(ByVal value As Integer)
                Me.ptoVtaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Adds Resultado, Errors and Events to the three inherited members. The serializer writes base
    ''' members first, so the element order is CAEA, FchProceso, PtoVta, Resultado, Errors, Events.
    ''' This is also the type that FECAEASinMovimientoInformarCompletedEventArgs.Result returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMovResponse
        Inherits FECAEASinMov

#Region " Variables locales "
        Private resultadoField As String

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set(ByVal value As String)
                Me.resultadoField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' ResultGet is declared as FECAEASinMov(), but through the XmlInclude on the base an item may
    ''' arrive as an FECAEASinMovResponse. Test each item with TypeOf before casting it, because
    ''' DirectCast on a plain FECAEASinMov throws an InvalidCastException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMovConsResponse

#Region " Variables locales "
        Private resultGetField() As FECAEASinMov

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As FECAEASinMov()
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value() As FECAEASinMov)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Record with CAEA and four date strings kept as text, plus Periodo and Orden as numbers. No
    ''' relation between the dates is checked here: FchVigDesde may be later than FchVigHasta, and
    ''' the object still reads and writes unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAGet

#Region " Variables locales "
        Private cAEAField As String

        Private periodoField As Integer

        ''' <summary>
        ''' Periodo is an Integer (up to 2,147,483,647) and Orden is a Short (up to 32,767). A reply
        ''' value beyond either limit makes the whole reply fail to deserialize, not just this
        ''' field.
        ''' </summary>
        Private ordenField As Short

        Private fchVigDesdeField As String

        Private fchVigHastaField As String

        Private fchTopeInfField As String

        Private fchProcesoField As String
#End Region

        Public Property CAEA() As String
            Get
                Return Me.cAEAField
            End Get
            Set(ByVal value As String)
                Me.cAEAField = value
            End Set
        End Property

        Public Property Periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As Integer)
                Me.periodoField = value
            End Set
        End Property

        Public Property Orden() As Short
            Get
                Return Me.ordenField
            End Get
            Set(ByVal value As Short)
                Me.ordenField = value
            End Set
        End Property

        Public Property FchVigDesde() As String
            Get
                Return Me.fchVigDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchVigDesdeField = value
            End Set
        End Property

        Public Property FchVigHasta() As String
            Get
                Return Me.fchVigHastaField
            End Get
            Set(ByVal value As String)
                Me.fchVigHastaField = value
            End Set
        End Property

        Public Property FchTopeInf() As String
            Get
                Return Me.fchTopeInfField
            End Get
            Set(ByVal value As String)
                Me.fchTopeInfField = value
            End Set
        End Property

        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set(ByVal value As String)
                Me.fchProcesoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Reply holding one FECAEAGet rather than an array, plus Errors and Events.
    ''' FECAEASolicitarCompletedEventArgs and FECAEAConsultarCompletedEventArgs both return this
    ''' type from Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAGetResponse

#Region " Variables locales "
        Private resultGetField As FECAEAGet

        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property ResultGet() As FECAEAGet
            Get
                Return Me.resultGetField
            End Get
            Set(ByVal value As FECAEAGet)
                Me.resultGetField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Header-plus-details reply: one FECAEACabResponse header and an array of FECAEADetResponse.
    ''' Events is declared before Errors here. Because the serializer writes in declaration order,
    ''' moving these properties changes the element order whenever an instance is serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAResponse

#Region " Variables locales "
        Private feCabRespField As FECAEACabResponse

        ''' <summary>
        ''' Each item inherits from FEDetResponse and adds CAEA. The array is Nothing when the reply
        ''' holds no FeDetResp element, independently of whether FeCabResp is present.
        ''' </summary>
        Private feDetRespField() As FECAEADetResponse

        Private eventsField() As Evt

        Private errorsField() As Err
#End Region

        Public Property FeCabResp() As FECAEACabResponse
            Get
                Return Me.feCabRespField
            End Get
            Set(ByVal value As FECAEACabResponse)
                Me.feCabRespField = value
            End Set
        End Property

        Public Property FeDetResp() As FECAEADetResponse()
            Get
                Return Me.feDetRespField
            End Get
            Set(ByVal value() As FECAEADetResponse)
                Me.feDetRespField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Declares nothing of its own; all seven fields come from FECabResponse. Only its XML type
    ''' name differs, and that name is what the serializer matches for elements declared as
    ''' FECAEACabResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEACabResponse
        Inherits FECabResponse

    End Class

    ''' <summary>
    ''' Common header for both reply headers. The two XmlInclude attributes let the serializer read
    ''' or write either subclass wherever FECabResponse is declared, tagging it with xsi:type.
    ''' Without them, serializing a subclass instance through a member typed as FECabResponse throws
    ''' an InvalidOperationException about an unexpected type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEACabResponse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAECabResponse))>  _
    Public Class FECabResponse

#Region " Variables locales "
        Private cuitField As Long

        Private ptoVtaField As Integer

        Private cbteTipoField As Integer

        Private fchProcesoField As String

        ''' <summary>
        ''' An Integer count reported by the service. Nothing here ties it to the length of any
        ''' detail array: with CantReg 3 and only two detail items, indexing item 2 throws an
        ''' IndexOutOfRangeException.
        ''' </summary>
        Private cantRegField As Integer

        ''' <summary>
        ''' Resultado and Reproceso are plain Strings with no fixed set of values in this code, and
        ''' they are Nothing when the element is absent. A test such as Resultado = "X" is then
        ''' simply False, because VB compares Nothing as an empty string.
        ''' </summary>
        Private resultadoField As String

        Private reprocesoField As String
#End Region

        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set(ByVal value As Long)
                Me.cuitField = value
            End Set
        End Property

        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set(ByVal value As Integer)
                Me.ptoVtaField = value
            End Set
        End Property

        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set(ByVal value As Integer)
                Me.cbteTipoField = value
            End Set
        End Property

        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set(ByVal value As String)
                Me.fchProcesoField = value
            End Set
        End Property

        Public Property CantReg() As Integer
            Get
                Return Me.cantRegField
            End Get
            Set(ByVal value As Integer)
                Me.cantRegField = value
            End Set
        End Property

        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set(ByVal value As String)
                Me.resultadoField = value
            End Set
        End Property

        Public Property Reproceso() As String
            Get
                Return Me.reprocesoField
            End Get
            Set(ByVal value As String)
                Me.reprocesoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Like FECAEACabResponse, it adds no members. It is registered on FECabResponse through
    ''' XmlInclude, so it can be read or written wherever the base is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAECabResponse
        Inherits FECabResponse

    End Class

    ''' <summary>
    ''' Detail item of the FECAEAResponse reply. Its base FEDetResponse contributes no elements, so
    ''' CAEA is the only value read from each item, and any other children of the element are
    ''' skipped without error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEADetResponse
        Inherits FEDetResponse

#Region " Variables locales "
        Private cAEAField As String
#End Region

        Public Property CAEA() As String
            Get
                Return Me.cAEAField
            End Get
            Set(ByVal value As String)
                Me.cAEAField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The base of FECAEADetResponse. No member of it is read anywhere, so it declares none; the
    ''' XmlInclude registers the subtype the same way FECabResponse does for its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEADetResponse))>  _
    Public Class FEDetResponse

    End Class

    ''' <summary>
    ''' Request of FECAESolicitar: one header and one detail entry per receipt.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAERequest

#Region " Variables locales "
        ''' <summary>
        ''' The header is written before the detail array, following declaration order. If it is
        ''' left Nothing, the header element is omitted entirely, and CantReg, PtoVta and CbteTipo
        ''' never reach the service.
        ''' </summary>
        Private feCabReqField As FECAECabRequest

        ''' <summary>
        ''' Written as one wrapper element holding an FECAEDetRequest element for each entry.
        ''' CantReg in the header is set separately: with three entries here and CantReg 1, both are
        ''' sent exactly as given, and any mismatch is left for the service to judge. An empty array
        ''' writes an empty wrapper; Nothing writes no element at all.
        ''' </summary>
        Private feDetReqField() As FECAEDetRequest
#End Region

        Public Property FeCabReq() As FECAECabRequest
            Get
                Return Me.feCabReqField
            End Get
            Set(ByVal value As FECAECabRequest)
                Me.feCabReqField = value
            End Set
        End Property

        Public Property FeDetReq() As FECAEDetRequest()
            Get
                Return Me.feDetReqField
            End Get
            Set(ByVal value() As FECAEDetRequest)
                Me.feDetReqField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Request header. Integer fields, the same widths as FECabResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAECabRequest

#Region " Variables locales "
        ''' <summary>
        ''' All three are value types with no Specified companion members, so the serializer always
        ''' writes them. An unset field goes out as 0: a forgotten PtoVta, for example, is sent as 0
        ''' rather than left out of the message.
        ''' </summary>
        Private cantRegField As Integer

        Private ptoVtaField As Integer

        Private cbteTipoField As Integer
#End Region

        Public Property CantReg() As Integer
            Get
                Return Me.cantRegField
            End Get
            Set(ByVal value As Integer)
                Me.cantRegField = value
            End Set
        End Property

        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set(ByVal value As Integer)
                Me.ptoVtaField = value
            End Set
        End Property

        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set(ByVal value As Integer)
                Me.cbteTipoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One receipt of the request. Amounts are Double like Cotizacion.MonCotiz, dates are text in
    ''' the form the service expects, and nothing here checks them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEDetRequest

#Region " Variables locales "
        ''' <summary>
        ''' Concepto and DocTipo are Integers, the same widths as ConceptoTipo.Id and DocTipo.Id, so
        ''' ids from those lookups copy in directly. Like every numeric field here, each is always
        ''' written, as 0 when unset.
        ''' </summary>
        Private conceptoField As Integer

        Private docTipoField As Integer

        ''' <summary>
        ''' Long, for the same reason as FEAuthRequest.Cuit.
        ''' </summary>
        Private docNroField As Long

        ''' <summary>
        ''' CbteDesde and CbteHasta are Long, like DocNro. Nothing here checks that CbteDesde is not
        ''' above CbteHasta, so a pair such as 20 and 15 is sent exactly as given.
        ''' </summary>
        Private cbteDesdeField As Long

        Private cbteHastaField As Long

        Private cbteFchField As String

        ''' <summary>
        ''' No relation among the six amounts is checked here; whatever values are set go out
        ''' unchanged, each as 0 when unset. Because they are Doubles, computed amounts can carry
        ''' binary rounding into the message text, as shown for Cotizacion.MonCotiz.
        ''' </summary>
        Private impTotalField As Double

        Private impTotConcField As Double

        Private impNetoField As Double

        Private impOpExField As Double

        Private impTribField As Double

        Private impIVAField As Double

        ''' <summary>
        ''' FchServDesde, FchServHasta and FchVtoPago are Strings, so leaving any of them Nothing
        ''' omits that element from the message. The numeric fields, by contrast, are always
        ''' written.
        ''' </summary>
        Private fchServDesdeField As String

        Private fchServHastaField As String

        Private fchVtoPagoField As String

        ''' <summary>
        ''' A String, the same type as Moneda.Id, so an id from that list is copied as is. Nothing
        ''' leaves the element out of the message.
        ''' </summary>
        Private monIdField As String

        ''' <summary>
        ''' Always written because it is a Double, so an unset value goes out as 0 rather than being
        ''' omitted.
        ''' </summary>
        Private monCotizField As Double
#End Region

        Public Property Concepto() As Integer
            Get
                Return Me.conceptoField
            End Get
            Set(ByVal value As Integer)
                Me.conceptoField = value
            End Set
        End Property

        Public Property DocTipo() As Integer
            Get
                Return Me.docTipoField
            End Get
            Set(ByVal value As Integer)
                Me.docTipoField = value
            End Set
        End Property

        Public Property DocNro() As Long
            Get
                Return Me.docNroField
            End Get
            Set(ByVal value As Long)
                Me.docNroField = value
            End Set
        End Property

        Public Property CbteDesde() As Long
            Get
                Return Me.cbteDesdeField
            End Get
            Set(ByVal value As Long)
                Me.cbteDesdeField = value
            End Set
        End Property

        Public Property CbteHasta() As Long
            Get
                Return Me.cbteHastaField
            End Get
            Set(ByVal value As Long)
                Me.cbteHastaField = value
            End Set
        End Property

        Public Property CbteFch() As String
            Get
                Return Me.cbteFchField
            End Get
            Set(ByVal value As String)
                Me.cbteFchField = value
            End Set
        End Property

        Public Property ImpTotal() As Double
            Get
                Return Me.impTotalField
            End Get
            Set(ByVal value As Double)
                Me.impTotalField = value
            End Set
        End Property

        Public Property ImpTotConc() As Double
            Get
                Return Me.impTotConcField
            End Get
            Set(ByVal value As Double)
                Me.impTotConcField = value
            End Set
        End Property

        Public Property ImpNeto() As Double
            Get
                Return Me.impNetoField
            End Get
            Set(ByVal value As Double)
                Me.impNetoField = value
            End Set
        End Property

        Public Property ImpOpEx() As Double
            Get
                Return Me.impOpExField
            End Get
            Set(ByVal value As Double)
                Me.impOpExField = value
            End Set
        End Property

        Public Property ImpTrib() As Double
            Get
                Return Me.impTribField
            End Get
            Set(ByVal value As Double)
                Me.impTribField = value
            End Set
        End Property

        Public Property ImpIVA() As Double
            Get
                Return Me.impIVAField
            End Get
            Set(ByVal value As Double)
                Me.impIVAField = value
            End Set
        End Property

        Public Property FchServDesde() As String
            Get
                Return Me.fchServDesdeField
            End Get
            Set(ByVal value As String)
                Me.fchServDesdeField = value
            End Set
        End Property

        Public Property FchServHasta() As String
            Get
                Return Me.fchServHastaField
            End Get
            Set(ByVal value As String)
                Me.fchServHastaField = value
            End Set
        End Property

        Public Property FchVtoPago() As String
            Get
                Return Me.fchVtoPagoField
            End Get
            Set(ByVal value As String)
                Me.fchVtoPagoField = value
            End Set
        End Property

        Public Property MonId() As String
            Get
                Return Me.monIdField
            End Get
            Set(ByVal value As String)
                Me.monIdField = value
            End Set
        End Property

        Public Property MonCotiz() As Double
            Get
                Return Me.monCotizField
            End Get
            Set(ByVal value As Double)
                Me.monCotizField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Reply of FECAESolicitar. Only Errors and Events are read by the program, so only they are
    ''' declared; the XmlSerializer skips any other element of the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEResponse

#Region " Variables locales "
        ''' <summary>
        ''' Errors and Events are Nothing when the reply carries no such element. A call can
        ''' therefore return an FECAEResponse whose Errors is Nothing, so test it for Nothing before
        ''' looping over it.
        ''' </summary>
        Private errorsField() As Err

        Private eventsField() As Evt
#End Region

        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set(ByVal value() As Err)
                Me.errorsField = value
            End Set
        End Property

        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set(ByVal value() As Evt)
                Me.eventsField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' SOAP client of the service. Only FECAESolicitar is called by the program, so it is the only
    ''' operation here. Url is the inherited one and has no default: set it before the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The parameter names are the element names of the request, so Auth and FeCAEReq must
        ''' not be renamed. The reply element FECAESolicitarResult becomes the FECAEResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.FEV1/FECAESolicitar", RequestNamespace:="http://ar.gov.afip.dif.FEV1/", ResponseNamespace:="http://ar.gov.afip.dif.FEV1/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FECAESolicitar(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest) As FECAEResponse
            ' Invoke finds the operation by the name passed to it, so this string must keep
            ' matching the function's name. It serializes Auth and FeCAEReq into one wrapped
            ' request element, posts it to Url, and blocks until the reply arrives or Timeout runs
            ' out (100 seconds unless changed). A SOAP fault comes back as a SoapException and a
            ' transport failure as a WebException; neither is caught here.
            Dim results() As Object = Me.Invoke("FECAESolicitar", New Object() {Auth, FeCAEReq})
            ' The single return value sits at index 0 of the array. The cast yields Nothing if the
            ' reply had no result element, so a caller has to check the returned object before
            ' reading Errors from it.
            Return CType(results(0),FECAEResponse)
        End Function

    End Class
    
    ''' <summary>
    ''' Each delegate pairs a sender with the CompletedEventArgs class of the same operation,
    ''' declared further down. A handler of this type learns of success or failure only through that
    ''' argument.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECAEASolicitarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASolicitarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECAEASinMovimientoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASinMovimientoConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECAEASinMovimientoInformarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEASinMovimientoInformarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECAEARegInformativoCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEARegInformativoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECAEAConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAEAConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Pairs with FECAESolicitarCompletedEventArgs, whose Result is the same FECAEResponse type
    ''' that the synchronous FECAESolicitar returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECAESolicitarCompletedEventHandler(ByVal sender As Object, ByVal e As FECAESolicitarCompletedEventArgs)
    
    ''' <summary>
    ''' The handlers for FECompConsultar, FECompTotXRequest, FECompUltimoAutorizado and FEDummy
    ''' receive argument classes that only offer Error, Cancelled and UserState from the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECompConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As FECompConsultarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECompTotXRequestCompletedEventHandler(ByVal sender As Object, ByVal e As FECompTotXRequestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FECompUltimoAutorizadoCompletedEventHandler(ByVal sender As Object, ByVal e As FECompUltimoAutorizadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEDummyCompletedEventHandler(ByVal sender As Object, ByVal e As FEDummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetCotizacionCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetCotizacionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetTiposMonedasCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposMonedasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetPtosVentaCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetPtosVentaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetTiposDocCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposDocCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetTiposIvaCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposIvaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetTiposPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposPaisesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetTiposTributosCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposTributosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetTiposOpcionalCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposOpcionalCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetTiposConceptoCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposConceptoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483")>  _
    Public Delegate Sub FEParamGetTiposCbteCompletedEventHandler(ByVal sender As Object, ByVal e As FEParamGetTiposCbteCompletedEventArgs)
    
    ''' <summary>
    ''' Completion argument carrying an FETributoResponse. The base class keeps the exception, the
    ''' cancel flag and the user state, and this class adds the raw result array. The classes that
    ''' follow repeat the same form with their own reply type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposTributosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored by reference as handed in, not copied. Index 0 holds the operation's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly creates these arguments. When an exception is
        ''' passed, results may be Nothing; Result never indexes it in that case, because
        ''' RaiseExceptionIfNecessary throws first.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FETributoResponse
            Get
                ' Throws before the cast is reached. When Error is set it throws a
                ' TargetInvocationException wrapping Error; otherwise, when Cancelled is True, it
                ' throws an InvalidOperationException. Reading Error and Cancelled directly avoids
                ' these exceptions.
                Me.RaiseExceptionIfNecessary
                ' CType converts the stored Object back to the reply class. A results(0) of any
                ' other type throws an InvalidCastException, while Nothing passes through as
                ' Nothing.
                Return CType(Me.results(0),FETributoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same form as FEParamGetTiposTributosCompletedEventArgs, but Result yields a MonedaResponse,
    ''' whose ResultGet may itself still be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposMonedasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MonedaResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MonedaResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an IvaTipoResponse, whose item ids are Strings that need converting before any
    ''' numeric use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposIvaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IvaTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IvaTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an OpcionalTipoResponse; its item ids are Strings, like those of IvaTipo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposOpcionalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OpcionalTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OpcionalTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields a ConceptoTipoResponse, whose Integer ids fit FECAEDetRequest.Concepto
    ''' directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposConceptoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConceptoTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConceptoTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an FEPtoVentaResponse. A Nro in that reply above 32,767 would already have
    ''' failed the call, so the failure surfaces through Error rather than here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetPtosVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEPtoVentaResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEPtoVentaResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields a CbteTipoResponse, whose Integer ids match the CbteTipo width of both
    ''' headers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposCbteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CbteTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CbteTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields a DocTipoResponse, whose Integer ids fit FECAEDetRequest.DocTipo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposDocCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DocTipoResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DocTipoResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an FEPaisResponse; the same Short range applies to its ids.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetTiposPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEPaisResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEPaisResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an FECAEAGetResponse, the same type FECAEAConsultarCompletedEventArgs returns,
    ''' so one handler body can read both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASolicitarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAGetResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAGetResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an FECAEASinMovConsResponse, whose items may be either FECAEASinMov or its
    ''' derived FECAEASinMovResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASinMovimientoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEASinMovConsResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEASinMovConsResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an FECAEASinMovResponse, which carries the inherited CAEA, FchProceso and
    ''' PtoVta beside its own Resultado, Errors and Events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEASinMovimientoInformarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEASinMovResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEASinMovResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an FECAEAResponse, made of one header and an array of detail items, each of
    ''' which may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEARegInformativoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields an FECAEAGetResponse, whose ResultGet is a single FECAEAGet rather than an
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAEAConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEAGetResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEAGetResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Result yields the FECAEResponse of the asynchronous form of FECAESolicitar, with the same
    ''' Nothing rules for Errors and Events as the synchronous call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECAESolicitarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECAEResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECAEResponse)
            End Get
        End Property
    End Class
    
    ''' The four arguments below (receipt query, receipt totals, last authorised receipt and the
    ''' status check) have no Result: the replies of those operations have no class in this file
    ''' and nothing reads them. The constructor keeps the same form as the others.
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompTotXRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FECompUltimoAutorizadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class
    
    ''' <summary>
    ''' Result yields an FECotizacionResponse, whose ResultGet is a single Cotizacion and is Nothing
    ''' when the reply omits it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEParamGetCotizacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FECotizacionResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FECotizacionResponse)
            End Get
        End Property
    End Class
    
End Namespace
