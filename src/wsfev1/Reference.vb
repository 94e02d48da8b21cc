Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace wsfev1

    ''' <summary>
    ''' Credentials sent with a request. XmlType binds the class to the service namespace, and the
    ''' XmlSerializer matches elements by that namespace, so changing the string stops the XML from
    ''' binding to these members. Token and Sign are plain strings; nothing here checks their
    ''' content or expiry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEAuthRequest

#Region " Variables locales "
        Private tokenField As String

        Private signField As String

        ''' <summary>
        ''' Long, because a tax number above 2,147,483,647 does not fit in an Integer. Narrowing
        ''' this to Integer would overflow.
        ''' </summary>
        Private cuitField As Long
#End Region

        ''' <summary>
        ''' No XmlElement attribute renames this property, so the element name is the property name.
        ''' Renaming Token, Sign or Cuit changes the XML that is written. The private fields in the
        ''' region are not serialized and can be renamed freely.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class PaisTipo

#Region " Variables locales "
        ''' <summary>
        ''' Short holds -32768 to 32767. A reply carrying 40000 makes deserialization throw instead
        ''' of wrapping or truncating. When the element is missing, the value stays 0.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FEPaisResponse

#Region " Variables locales "
        ''' <summary>
        ''' The catalogue replies share one shape: ResultGet, Errors and Events. Each array is
        ''' Nothing when its element is absent from the reply, and empty only when the element is
        ''' present without items. Test for Nothing before a For Each.
        ''' </summary>
        Private resultGetField() As PaisTipo

        ''' <summary>
        ''' Nothing in this class stops a reply from having both results and errors set. Callers
        ''' decide which takes precedence.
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
    ''' One error entry of a reply. Code is an Integer that stays 0 when its element is missing, so
    ''' 0 cannot be told apart from an absent code. Msg stays Nothing in the same case.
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
    ''' Same members as Err, but a separate type. An Evt cannot be assigned where an Err is expected
    ''' without copying Code and Msg.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class DocTipo

#Region " Variables locales "
        ''' <summary>
        ''' Integer id. A missing element leaves 0, indistinguishable from a real id of 0.
        ''' </summary>
        Private idField As Integer

        Private descField As String

        ''' <summary>
        ''' Validity dates are kept as strings and never parsed here. Ordering them with string
        ''' comparison matches date order only if the service sends a fixed-width, year-first form.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class PtoVenta

#Region " Variables locales "
        ''' <summary>
        ''' Short, so a point of sale above 32767 cannot be read into this class.
        ''' FECAEASinMov.PtoVta and FECabResponse.PtoVta are Integer, so copying those into Nro can
        ''' overflow.
        ''' </summary>
        Private nroField As Short

        ''' <summary>
        ''' The issuing type is free text from the reply and is not checked against any fixed set
        ''' here.
        ''' </summary>
        Private emisionTipoField As String

        ''' <summary>
        ''' The blocked flag arrives as text, not Boolean. Compare the string itself, and treat
        ''' Nothing as an absent element, not as false.
        ''' </summary>
        Private bloqueadoField As String

        ''' <summary>
        ''' The removal date is kept as text and is Nothing when the element is absent. Nothing here
        ''' checks that it is a valid date.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class OpcionalTipo

#Region " Variables locales "
        ''' <summary>
        ''' The optional type id is a String and compares as text, not as a number.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class IvaTipo

#Region " Variables locales "
        ''' <summary>
        ''' The VAT type id is a String, unlike the numeric ids of documents, receipts and concepts.
        ''' It compares as text, so "05" and "5" are different keys. Convert explicitly before any
        ''' numeric lookup.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Moneda

#Region " Variables locales "
        ''' <summary>
        ''' The currency id is a String. Cotizacion.MonId must equal it character for character to
        ''' refer to the same currency.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class TributoTipo

#Region " Variables locales "
        ''' <summary>
        ''' Tax type ids are Short here, while document, receipt and concept ids are Integer.
        ''' Widening a Short into an Integer is lossless; narrowing an Integer id into this field
        ''' overflows above 32767.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class Cotizacion

#Region " Variables locales "
        ''' <summary>
        ''' A String, matched against Moneda.Id as text, so case and any leading zeros must agree
        ''' exactly.
        ''' </summary>
        Private monIdField As String

        ''' <summary>
        ''' A Double is binary floating point, so many decimal rates cannot be held exactly. For
        ''' example, 0.1 * 3 yields 0.30000000000000004 rather than 0.3. Round to the needed
        ''' decimals before comparing rates or storing converted amounts.
        ''' </summary>
        Private monCotizField As Double

        ''' <summary>
        ''' Kept as the text the service sent; nothing here parses or checks it as a date.
        ''' </summary>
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

        ''' <summary>
        ''' See the field note: this Double is not an exact decimal, so round before use in money
        ''' arithmetic.
        ''' </summary>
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
    ''' ResultGet is a single object here, so code written for the array-shaped replies cannot be
    ''' reused unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECotizacionResponse

#Region " Variables locales "
        ''' <summary>
        ''' Unlike the catalogue replies, ResultGet here is a single Cotizacion rather than an
        ''' array. It stays Nothing when the reply has no result element, so check before reading
        ''' MonCotiz.
        ''' </summary>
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
    ''' The XmlInclude registers FECAEASinMovResponse, so a member typed as FECAEASinMov may hold
    ''' the derived reply. Removing it breaks serialization of that subtype wherever this base type
    ''' is declared, including the ResultGet array of FECAEASinMovConsResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FECAEASinMovResponse))>  _
    Public Class FECAEASinMov

#Region " Variables locales "
        ''' <summary>
        ''' The authorisation code is held as a String, so no digits are lost. Nothing here checks
        ''' its length or content.
        ''' </summary>
        Private cAEAField As String

        Private fchProcesoField As String

        ''' <summary>
        ''' Integer here, while PtoVenta.Nro is Short. A value read here fits Nro only up to 32767.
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
    ''' Inherits CAEA, FchProceso and PtoVta from FECAEASinMov and adds Resultado, Errors and
    ''' Events. Every instance is also a FECAEASinMov, so code that takes the base type accepts it
    ''' too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMovResponse
        Inherits FECAEASinMov

#Region " Variables locales "
        ''' <summary>
        ''' The outcome for this no-movement entry as text. It sits alongside the inherited CAEA and
        ''' PtoVta of the same entry.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEASinMovConsResponse

#Region " Variables locales "
        ''' <summary>
        ''' The array element type is the base class, so entries may be FECAEASinMovResponse
        ''' instances. Test with TypeOf before reading Resultado, Errors or Events.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAGet

#Region " Variables locales "
        ''' <summary>
        ''' Also a String, for the same reason as FECAEASinMov.CAEA; it is compared as text.
        ''' </summary>
        Private cAEAField As String

        ''' <summary>
        ''' Integer period. A missing element leaves 0, which is not a valid period to look anything
        ''' up by.
        ''' </summary>
        Private periodoField As Integer

        ''' <summary>
        ''' Short, limited to 32767. A missing element leaves 0, which cannot be told apart from an
        ''' explicit 0.
        ''' </summary>
        Private ordenField As Short

        ''' <summary>
        ''' The validity start, validity end, reporting deadline and processing dates below are all
        ''' strings with no parsing or range check.
        ''' </summary>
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

        ''' <summary>
        ''' Range is the Integer range. Nothing here checks that the number is a real period.
        ''' </summary>
        Public Property Periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As Integer)
                Me.periodoField = value
            End Set
        End Property

        ''' <summary>
        ''' Short, so a value above 32767 makes deserialization throw.
        ''' </summary>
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
    ''' Same single-object shape as FECotizacionResponse. Errors and Events still arrive as arrays
    ''' that may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAGetResponse

#Region " Variables locales "
        ''' <summary>
        ''' A single FECAEAGet rather than an array, and Nothing when the reply has no result
        ''' element.
        ''' </summary>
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
    ''' Reply to a CAEA submission. FeCabResp is typed FECAEACabResponse, and FeDetResp holds
    ''' FECAEADetResponse entries, each carrying its own CAEA.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5485"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gov.afip.dif.FEV1/")>  _
    Public Class FECAEAResponse

#Region " Variables locales "
        ''' <summary>
        ''' The header and detail array are filled independently. Either can be Nothing while the
        ''' other is set, so test each before use.
        ''' </summary>
        Private feCabRespField As FECAEACabResponse

        Private feDetRespField() As FECAEADetResponse

        ''' <summary>
        ''' Here Events is declared before Errors, the reverse of every other reply in this file.
        ''' Keep this ordering in mind when comparing or reordering members.
        ''' </summary>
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
    ''' Adds no members and carries exactly what FECabResponse declares. It exists so its type name
    ''' resolves through the XmlInclude on FECabResponse. Keep it even though it looks empty.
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
    ''' Header shared by the CAE and CAEA replies. The two XmlInclude attributes register
    ''' FECAEACabResponse and FECAECabResponse with the XmlSerializer. A member declared as this
    ''' base type can then hold either subtype. Drop one attribute and serializing that subtype
    ''' fails with an InvalidOperationException.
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
        ''' <summary>
        ''' Long for the same reason as FEAuthRequest.Cuit. A missing element leaves 0.
        ''' </summary>
        Private cuitField As Long

        ''' <summary>
        ''' Integer, wider than PtoVenta.Nro. The same limit applies when matching a reply header to
        ''' a point of sale.
        ''' </summary>
        Private ptoVtaField As Integer

        ''' <summary>
        ''' Integer receipt type, matched against CbteTipo.Id. A missing element leaves 0.
        ''' </summary>
        Private cbteTipoField As Integer

        Private fchProcesoField As String

        ''' <summary>
        ''' The record count as reported by the service. Nothing here checks it against the number
        ''' of detail entries in FECAEAResponse.FeDetResp.
        ''' </summary>
        Private cantRegField As Integer

        ''' <summary>
        ''' The outcome of the request as text. Nothing when the element is absent, which is not the
        ''' same as any explicit result value.
        ''' </summary>
        Private resultadoField As String

        ''' <summary>
        ''' The reprocessing indicator as text; nothing here restricts its values.
        ''' </summary>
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
    ''' Like FECAEACabResponse, this adds nothing to FECabResponse and depends on the XmlInclude on
    ''' that base class to be serialized as itself.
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
    ''' Adds only CAEA to the members it inherits from FEDetResponse. FECAEAResponse.FeDetResp is
    ''' typed with this class, so each detail entry there carries a CAEA.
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

End Namespace
