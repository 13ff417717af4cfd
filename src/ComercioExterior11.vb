' Plain data classes that XmlSerializer turns into XML: two shapes of a fuel-consumption record
' with its concepts and tax lines, and a foreign-trade record 1.1 with issuer, owners, receiver,
' recipients and goods. Each nested object becomes a child element and each scalar becomes an
' attribute. Optional numeric attributes follow the serializer's Specified convention: a Boolean
' property named after the value plus Specified, marked XmlIgnore, decides whether the value is
' written. Several setters keep that flag in step with a sentinel from Utilities, so assigning the
' sentinel hides the attribute and assigning an accepted value shows it. Properties marked
' XmlIgnore, such as ID, stay in memory and never reach the XML.
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

''' <summary>
''' Fuel-consumption record whose subTotal and total are strings, so they are written verbatim with
''' no numeric formatting; every string attribute left Nothing is simply omitted.
''' </summary>
<Serializable()>
Public Class ConsumoDeCombustibles
''' <summary>
''' Starts as 1.0, so a new instance writes that version unless the caller overwrites it.
''' </summary>
<DataMember()> <XmlAttributeAttribute("version")> Public Property version As String = "1.0"

<DataMember()> <XmlAttributeAttribute("tipoOperacion")> Public Property tipoOperacion As String

<DataMember()> <XmlAttributeAttribute("numeroDeCuenta")> Public Property numeroDeCuenta As String

<XmlAttributeAttribute()> Public Property subTotal As String

<XmlAttributeAttribute()> Public Property total As String

''' <summary>
''' XmlArrayItem makes the list serialize as a Conceptos wrapper element with one
''' ConceptoConsumoDeCombustibles child per item; an empty list gives an empty wrapper.
''' </summary>
<XmlArrayItemAttribute(ElementName:="ConceptoConsumoDeCombustibles")> Public Property Conceptos As List(Of ConceptoConsumoDeCombustibles)

End Class

''' <summary>
''' One concept line of the fuel record; its Date and Decimal attributes have no Specified
''' companion, so they are always written, and the starting values below appear in the XML for any
''' member the caller never assigns.
''' </summary>
<Serializable()>
Public Class ConceptoConsumoDeCombustibles

''' <summary>
''' Kept out of the XML by XmlIgnore; only available to code holding the object in memory.
''' </summary>
<XmlIgnore()> Public Property ID As String

<DataMember()> <XmlAttributeAttribute("identificador")> Public Property identificador As String

<XmlAttributeAttribute()> Public Property fecha As Date = New Date(1923, 1, 1)

<DataMember()> <XmlAttributeAttribute("rfc")> Public Property rfc As String

<DataMember()> <XmlAttributeAttribute("claveEstacion")> Public Property claveEstacion As String

''' <summary>
''' cantidad, valorUnitario and importe all start at the same negative value, and nothing suppresses
''' them, so each must be assigned before serializing or that starting value is emitted.
''' </summary>
<XmlAttributeAttribute()> Public Property cantidad As Decimal = -9999999999.99D

<DataMember()> <XmlAttributeAttribute("nombreCombustible")> Public Property nombreCombustible As String

<DataMember()> <XmlAttributeAttribute("folioOperacion")> Public Property folioOperacion As String

<XmlAttributeAttribute()> Public Property valorUnitario As Decimal = -9999999999.99D

<XmlAttributeAttribute()> Public Property importe As Decimal = -9999999999.99D

''' <summary>
''' Tax lines nest under a Determinados wrapper with one Determinado element each, by the same
''' wrapper rule as Conceptos.
''' </summary>
<XmlArrayItemAttribute(ElementName:="Determinado")> Public Property Determinados As List(Of Determinado)

End Class

''' <summary>
''' Tax line of a concept: impuesto is omitted while Nothing, but tasa and importe are Decimals that
''' start at 0 and are always written, so an unassigned rate appears as 0.
''' </summary>
<Serializable()>
Public Class Determinado

<XmlIgnore()> Public Property ID As String

<DataMember()> <XmlAttributeAttribute("impuesto")> Public Property impuesto As String

<XmlAttributeAttribute()> Public Property tasa As Decimal

<XmlAttributeAttribute()> Public Property importe As Decimal

End Class

''' <summary>
''' Second fuel-consumption shape with explicit backing fields; here subTotal and total are
''' Decimals, and only subTotal can be left out of the XML.
''' </summary>
<System.SerializableAttribute()>
Public Class ConsumoDeCombustibles11

    Private conceptosField As List(Of ConsumoDeCombustiblesConceptoConsumoDeCombustibles)

    ''' <summary>
    ''' These defaults make a new instance write version 1.1 and the monedero electrónico operation
    ''' type without any assignment.
    ''' </summary>
    Private versionField As String = "1.1"

    Private tipoOperacionField As String = "monedero electrónico"

    Private numeroDeCuentaField As String

    Private subTotalField As Decimal

    ''' <summary>
    ''' Companion flag for subTotal; it starts False while subTotalField starts at 0, so subTotal is
    ''' omitted and the getter returns 0 until the setter runs.
    ''' </summary>
    Private subTotalFieldSpecified As Boolean

    Private totalField As Decimal

    ''' <summary>
    ''' Items go inside a Conceptos wrapper as ConceptoConsumoDeCombustibles elements; IsNullable
    ''' False keeps null items from being written as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ConceptoConsumoDeCombustibles", IsNullable:=false)>
    Public Property Conceptos() As List(Of ConsumoDeCombustiblesConceptoConsumoDeCombustibles)
        Get
            Return Me.conceptosField
        End Get
        Set(value As List(Of ConsumoDeCombustiblesConceptoConsumoDeCombustibles))
            Me.conceptosField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property version() As String
        Get
            Return Me.versionField
        End Get
        Set(value As String)
            Me.versionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property tipoOperacion() As String
        Get
            Return Me.tipoOperacionField
        End Get
        Set(value As String)
            Me.tipoOperacionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property numeroDeCuenta() As String
        Get
            Return Me.numeroDeCuentaField
        End Get
        Set(value As String)
            Me.numeroDeCuentaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property subTotal() As Decimal
        Get
            Return Me.subTotalField
        End Get
        Set(value As Decimal)
            Me.subTotalField = value
            ' The flag is recomputed on every assignment: setting 12.5 turns it True, setting
            ' Utilities.DEFAULT_DECIMAL turns it False, and the value is stored in both cases, so
            ' after hiding the getter returns the sentinel.
            If value <> Utilities.DEFAULT_DECIMAL Then
                Me.subTotalFieldSpecified = True
            Else
                Me.subTotalFieldSpecified = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer finds this through the name pattern subTotal plus Specified; setting it
    ''' directly shows or hides subTotal regardless of the value, until the next subTotal assignment
    ''' recomputes it.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property subTotalSpecified() As Boolean
        Get
            Return Me.subTotalFieldSpecified
        End Get
        Set(value As Boolean)
            Me.subTotalFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' No companion flag, so total is always written, as 0 when never assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property total() As Decimal
        Get
            Return Me.totalField
        End Get
        Set(value As Decimal)
            Me.totalField = value
        End Set
    End Property
End Class

''' <summary>
''' Foreign-trade record: Emisor and Receptor become single child elements, Propietario and
''' Destinatario repeat directly under this element, and goods sit inside a Mercancias wrapper;
''' Subdivision, TipoCambioUSD and TotalUSD are optional attributes governed by their Specified
''' flags.
''' </summary>
<Serializable()>
Public Class ComercioExterior11
    ''' <summary>
    ''' The field initializers below assign the sentinels without going through the setters, so
    ''' these flags stay False until a setter receives a different value, leaving the three
    ''' attributes out of a fresh instance.
    ''' </summary>
    Public Sub New()
        SubdivisionSpecified = False
        TipoCambioUSDSpecified = False
        TotalUSDSpecified = False
    End Sub

    ''' <summary>
    ''' Sentinel starting values; each matching setter compares against the same constant, so while
    ''' an attribute is hidden its getter returns the sentinel.
    ''' </summary>
    Private _Subdivision As Integer = Utilities.DEFAULT_INTEGER
    Private _TipoCambioUSD As Decimal = Utilities.DEFAULT_DECIMAL
    Private _TotalUSD As Decimal = Utilities.DEFAULT_DECIMAL

    Public Property Emisor As ComercioExteriorEmisor
    ''' <summary>
    ''' XmlElement on a list writes each owner as a sibling Propietario element with no wrapper; an
    ''' empty or Nothing list writes none.
    ''' </summary>
    <XmlElement("Propietario")>
    Public Property Propietario As List(Of ComercioExteriorPropietario)
    Public Property Receptor As ComercioExteriorReceptor
    <XmlElement("Destinatario")>
    Public Property Destinatario As List(Of ComercioExteriorDestinatario)
    ''' <summary>
    ''' Unlike Propietario and Destinatario, goods are wrapped: one Mercancias element holding a
    ''' Mercancia child per item.
    ''' </summary>
    <XmlArrayItem("Mercancia", IsNullable:=False)>
    Public Property Mercancias As List(Of ComercioExteriorMercancia)

    ''' <summary>
    ''' 1.1 is written unless replaced; the string attributes that follow are omitted while Nothing.
    ''' </summary>
    <XmlAttribute()>
    Public Property Version As String = "1.1"
    <XmlAttribute()>
    Public Property MotivoTraslado As String
    <XmlAttribute()>
    Public Property TipoOperacion As String
    <XmlAttribute()>
    Public Property ClaveDePedimento As String
    <XmlAttribute()>
    Public Property CertificadoOrigen As String
    <XmlAttribute()>
    Public Property NumCertificadoOrigen As String
    <XmlAttribute()>
    Public Property NumeroExportadorConfiable As String
    <XmlAttribute()>
    Public Property Incoterm As String
    <XmlIgnore()>
    Public Property SubdivisionSpecified As Boolean
    <XmlAttribute()>
    Public Property Subdivision As Integer
        Get
            Return _Subdivision
        End Get
        Set(value As Integer)
            _Subdivision = value
            ' Example: assigning 1 stores 1 and sets the flag True; assigning
            ' Utilities.DEFAULT_INTEGER stores the sentinel and sets it False, hiding the
            ' attribute again.
            If value = Utilities.DEFAULT_INTEGER Then
                SubdivisionSpecified = False
            Else
                SubdivisionSpecified = True
            End If
        End Set
    End Property
    <XmlAttribute()>
    Public Property Observaciones As String
    <XmlAttribute()>
    Public Property TipoCambioUSD As Decimal
        Get
            Return _TipoCambioUSD
        End Get
        Set(value As Decimal)
            _TipoCambioUSD = value
            ' Same pattern as Subdivision but against Utilities.DEFAULT_DECIMAL; the value is
            ' always stored, so any other Decimal, negative ones included, makes the attribute
            ' appear.
            If value = Utilities.DEFAULT_DECIMAL Then
                TipoCambioUSDSpecified = False
            Else
                TipoCambioUSDSpecified = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Public and settable, so a caller can force TipoCambioUSD into or out of the XML without
    ''' touching its value; the next TipoCambioUSD assignment recomputes it.
    ''' </summary>
    <XmlIgnore()>
    Public Property TipoCambioUSDSpecified As Boolean
    <XmlAttribute()>
    Public Property TotalUSD As Decimal
        Get
            Return _TotalUSD
        End Get
        Set(value As Decimal)
            _TotalUSD = value
            ' TotalUSD follows the same sentinel rule independently of TipoCambioUSD; nothing here
            ' requires the two to be set together.
            If value = Utilities.DEFAULT_DECIMAL Then
                TotalUSDSpecified = False
            Else
                TotalUSDSpecified = True
            End If
        End Set
    End Property
    <XmlIgnore()>
    Public Property TotalUSDSpecified As Boolean

End Class
''' <summary>
''' Issuer of the foreign-trade record: Domicilio becomes a nested element and Curp an attribute
''' omitted while Nothing; AnonymousType places the type in the ComercioExterior11 namespace without
''' a named schema type of its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorEmisor

    Private _Domicilio As ComercioExteriorEmisorDomicilio
    Private _Curp As String

    Public Property Domicilio() As ComercioExteriorEmisorDomicilio
        Get
            Return _Domicilio
        End Get
        Set(value As ComercioExteriorEmisorDomicilio)
            _Domicilio = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Curp() As String
        Get
            Return _Curp
        End Get
        Set(value As String)
            _Curp = value
        End Set
    End Property
End Class

''' <summary>
''' Issuer address: every part is a string attribute, omitted while Nothing, and no setter checks
''' format or length.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorEmisorDomicilio

    Private _Calle As String
    Private _NumeroExterior As String
    Private _NumeroInterior As String
    Private _Colonia As String
    Private _Localidad As String
    Private _Referencia As String
    Private _Municipio As String
    Private _Estado As String
    Private _Pais As String
    Private _CodigoPostal As String

    <XmlAttributeAttribute()>
    Public Property Calle() As String
        Get
            Return _Calle
        End Get
        Set(value As String)
            _Calle = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumeroExterior() As String
        Get
            Return _NumeroExterior
        End Get
        Set(value As String)
            _NumeroExterior = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumeroInterior() As String
        Get
            Return _NumeroInterior
        End Get
        Set(value As String)
            _NumeroInterior = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Colonia() As String
        Get
            Return _Colonia
        End Get
        Set(value As String)
            _Colonia = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Localidad() As String
        Get
            Return _Localidad
        End Get
        Set(value As String)
            _Localidad = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Referencia() As String
        Get
            Return _Referencia
        End Get
        Set(value As String)
            _Referencia = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Municipio() As String
        Get
            Return _Municipio
        End Get
        Set(value As String)
            _Municipio = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Estado() As String
        Get
            Return _Estado
        End Get
        Set(value As String)
            _Estado = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Pais() As String
        Get
            Return _Pais
        End Get
        Set(value As String)
            _Pais = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property CodigoPostal() As String
        Get
            Return _CodigoPostal
        End Get
        Set(value As String)
            _CodigoPostal = value
        End Set
    End Property
End Class

''' <summary>
''' Owner entry written as one Propietario element carrying the two tax attributes; several entries
''' repeat side by side under the parent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorPropietario

    Private _NumRegIdTrib As String
    Private _ResidenciaFiscal As String
    ''' <summary>
    ''' For in-memory use only; XmlIgnore keeps it out of the output.
    ''' </summary>
    <XmlIgnore()>
    Public Property ID As Integer

    <XmlAttributeAttribute()>
    Public Property NumRegIdTrib() As String
        Get
            Return _NumRegIdTrib
        End Get
        Set(value As String)
            _NumRegIdTrib = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property ResidenciaFiscal() As String
        Get
            Return _ResidenciaFiscal
        End Get
        Set(value As String)
            _ResidenciaFiscal = value
        End Set
    End Property
End Class

''' <summary>
''' Receiver with one nested Domicilio element and a NumRegIdTrib attribute; its address type is
''' separate from the issuer's even though both carry the same ten attributes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorReceptor

    Private _Domicilio As ComercioExteriorReceptorDomicilio
    Private _NumRegIdTrib As String

    Public Property Domicilio() As ComercioExteriorReceptorDomicilio
        Get
            Return _Domicilio
        End Get
        Set(value As ComercioExteriorReceptorDomicilio)
            _Domicilio = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumRegIdTrib() As String
        Get
            Return _NumRegIdTrib
        End Get
        Set(value As String)
            _NumRegIdTrib = value
        End Set
    End Property
End Class

''' <summary>
''' Receiver address with the same ten optional string attributes as the issuer address, each
''' omitted while Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorReceptorDomicilio

    Private _Calle As String
    Private _NumeroExterior As String
    Private _NumeroInterior As String
    Private _Colonia As String
    Private _Localidad As String
    Private _Referencia As String
    Private _Municipio As String
    Private _Estado As String
    Private _Pais As String
    Private _CodigoPostal As String

    <XmlAttributeAttribute()>
    Public Property Calle() As String
        Get
            Return _Calle
        End Get
        Set(value As String)
            _Calle = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumeroExterior() As String
        Get
            Return _NumeroExterior
        End Get
        Set(value As String)
            _NumeroExterior = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumeroInterior() As String
        Get
            Return _NumeroInterior
        End Get
        Set(value As String)
            _NumeroInterior = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Colonia() As String
        Get
            Return _Colonia
        End Get
        Set(value As String)
            _Colonia = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Localidad() As String
        Get
            Return _Localidad
        End Get
        Set(value As String)
            _Localidad = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Referencia() As String
        Get
            Return _Referencia
        End Get
        Set(value As String)
            _Referencia = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Municipio() As String
        Get
            Return _Municipio
        End Get
        Set(value As String)
            _Municipio = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Estado() As String
        Get
            Return _Estado
        End Get
        Set(value As String)
            _Estado = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Pais() As String
        Get
            Return _Pais
        End Get
        Set(value As String)
            _Pais = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property CodigoPostal() As String
        Get
            Return _CodigoPostal
        End Get
        Set(value As String)
            _CodigoPostal = value
        End Set
    End Property
End Class

''' <summary>
''' Recipient entry; unlike issuer and receiver it holds a list of addresses and a Nombre attribute,
''' plus an ID excluded from the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorDestinatario

    Private _Domicilio As List(Of ComercioExteriorDestinatarioDomicilio)
    Private _NumRegIdTrib As String
    Private _Nombre As String
    <XmlIgnore()>
    Public Property ID As Integer

    ''' <summary>
    ''' XmlElement writes each address as a repeated Domicilio child directly under Destinatario,
    ''' without a wrapper.
    ''' </summary>
    <XmlElement("Domicilio")>
    Public Property Domicilio() As List(Of ComercioExteriorDestinatarioDomicilio)
        Get
            Return _Domicilio
        End Get
        Set(value As List(Of ComercioExteriorDestinatarioDomicilio))
            _Domicilio = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumRegIdTrib() As String
        Get
            Return _NumRegIdTrib
        End Get
        Set(value As String)
            _NumRegIdTrib = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Nombre() As String
        Get
            Return _Nombre
        End Get
        Set(value As String)
            _Nombre = value
        End Set
    End Property
End Class

''' <summary>
''' Recipient address: the same ten optional attributes plus an ID that stays out of the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorDestinatarioDomicilio

    Private _Calle As String
    Private _NumeroExterior As String
    Private _NumeroInterior As String
    Private _Colonia As String
    Private _Localidad As String
    Private _Referencia As String
    Private _Municipio As String
    Private _Estado As String
    Private _Pais As String
    Private _CodigoPostal As String
    <XmlIgnore()>
    Public Property ID As Integer

    <XmlAttributeAttribute()>
    Public Property Calle() As String
        Get
            Return _Calle
        End Get
        Set(value As String)
            _Calle = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumeroExterior() As String
        Get
            Return _NumeroExterior
        End Get
        Set(value As String)
            _NumeroExterior = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumeroInterior() As String
        Get
            Return _NumeroInterior
        End Get
        Set(value As String)
            _NumeroInterior = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Colonia() As String
        Get
            Return _Colonia
        End Get
        Set(value As String)
            _Colonia = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Localidad() As String
        Get
            Return _Localidad
        End Get
        Set(value As String)
            _Localidad = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Referencia() As String
        Get
            Return _Referencia
        End Get
        Set(value As String)
            _Referencia = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Municipio() As String
        Get
            Return _Municipio
        End Get
        Set(value As String)
            _Municipio = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Estado() As String
        Get
            Return _Estado
        End Get
        Set(value As String)
            _Estado = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Pais() As String
        Get
            Return _Pais
        End Get
        Set(value As String)
            _Pais = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property CodigoPostal() As String
        Get
            Return _CodigoPostal
        End Get
        Set(value As String)
            _CodigoPostal = value
        End Set
    End Property
End Class

''' <summary>
''' Goods line: the identifiers and unit are string attributes, ValorDolares is always written, and
''' CantidadAduana and ValorUnitarioAduana are optional Decimals whose setters also refuse
''' negatives.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorMercancia
    ''' <summary>
    ''' The flags start False and the backing fields start at the sentinel, so neither customs
    ''' quantity nor unit value is written until the setter accepts one.
    ''' </summary>
    Public Sub New()
        CantidadAduanaSpecified = False
        ValorUnitarioAduanaSpecified = False
    End Sub

    Private _DescripcionesEspecificas As List(Of ComercioExteriorMercanciaDescripcionesEspecificas)
    Private _NoIdentificacion As String
    Private _FraccionArancelaria As String
    Private _CantidadAduana As Decimal = Utilities.DEFAULT_DECIMAL
    Private _UnidadAduana As String
    Private _ValorUnitarioAduana As Decimal = Utilities.DEFAULT_DECIMAL
    ''' <summary>
    ''' No sentinel or flag, so ValorDolares is always emitted, as 0 when never assigned.
    ''' </summary>
    Private _ValorDolares As Decimal
    <XmlIgnore()>
    Public Property ID As Integer

    ''' <summary>
    ''' Each specific description repeats as a DescripcionesEspecificas child directly under
    ''' Mercancia.
    ''' </summary>
    <XmlElement("DescripcionesEspecificas")>
    Public Property DescripcionesEspecificas() As List(Of ComercioExteriorMercanciaDescripcionesEspecificas)
        Get
            Return _DescripcionesEspecificas
        End Get
        Set(value As List(Of ComercioExteriorMercanciaDescripcionesEspecificas))
            _DescripcionesEspecificas = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NoIdentificacion() As String
        Get
            Return _NoIdentificacion
        End Get
        Set(value As String)
            _NoIdentificacion = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property FraccionArancelaria() As String
        Get
            Return _FraccionArancelaria
        End Get
        Set(value As String)
            _FraccionArancelaria = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property CantidadAduana() As Decimal
        Get
            Return _CantidadAduana
        End Get
        Set(value As Decimal)
            ' Three outcomes: the sentinel clears the flag but leaves the stored value; 0 or more
            ' is stored and shown; another negative changes nothing. Trace: assign 5 (stored,
            ' shown), then a negative non-sentinel value (still 5, shown), then the sentinel
            ' (getter still returns 5, attribute omitted).
            If value = Utilities.DEFAULT_DECIMAL Then
                CantidadAduanaSpecified = False
            ElseIf value >= 0 Then
                _CantidadAduana = value
                CantidadAduanaSpecified = True
            End If
        End Set
    End Property

    <XmlIgnore()>
    Public Property CantidadAduanaSpecified As Boolean

    <XmlAttributeAttribute()>
    Public Property UnidadAduana() As String
        Get
            Return _UnidadAduana
        End Get
        Set(value As String)
            _UnidadAduana = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property ValorUnitarioAduana() As Decimal
        Get
            Return _ValorUnitarioAduana
        End Get
        Set(value As Decimal)
            ' Same three-way rule as CantidadAduana, so hiding the unit value keeps its last
            ' accepted amount in the field.
            If value = Utilities.DEFAULT_DECIMAL Then
                ValorUnitarioAduanaSpecified = False
            ElseIf value >= 0 Then
                _ValorUnitarioAduana = value
                ValorUnitarioAduanaSpecified = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Settable by callers; set True directly, it writes whatever the field holds, which is the
    ''' sentinel if no value was ever accepted.
    ''' </summary>
    <XmlIgnore()>
    Public Property ValorUnitarioAduanaSpecified As Boolean

    <XmlAttributeAttribute()>
    Public Property ValorDolares() As Decimal
        Get
            Return _ValorDolares
        End Get
        Set(value As Decimal)
            _ValorDolares = value
        End Set
    End Property
End Class

''' <summary>
''' Specific description of a goods line: brand, model, sub-model and serial number as optional
''' string attributes, plus an ID kept out of the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505")> _
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/ComercioExterior11")>
Public Class ComercioExteriorMercanciaDescripcionesEspecificas

    Private _Marca As String
    Private _Modelo As String
    Private _SubModelo As String
    Private _NumeroSerie As String
    <XmlIgnore()>
    Public Property ID As Integer

    <XmlAttributeAttribute()>
    Public Property Marca() As String
        Get
            Return _Marca
        End Get
        Set(value As String)
            _Marca = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property Modelo() As String
        Get
            Return _Modelo
        End Get
        Set(value As String)
            _Modelo = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property SubModelo() As String
        Get
            Return _SubModelo
        End Get
        Set(value As String)
            _SubModelo = value
        End Set
    End Property

    <XmlAttributeAttribute()>
    Public Property NumeroSerie() As String
        Get
            Return _NumeroSerie
        End Get
        Set(value As String)
            _NumeroSerie = value
        End Set
    End Property
End Class
