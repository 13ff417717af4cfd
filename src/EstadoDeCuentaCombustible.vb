' Defines XML-serializable data classes for several document complements: line and total amounts
' under the detallista namespace, Divisas, Donatarias, a fuel account statement in two variants,
' and GastosHidrocarburos. Callers fill the public properties and XmlSerializer turns them into
' attributes or elements, or reads them back through the same setters. Some setters normalize
' incoming text into a fixed date format through Conversiones.CDate2 and Utilities.Date2Str.
' Others keep a companion Specified flag in step with the value, which decides whether the value
' is written. ID properties are marked XmlIgnore, so they carry identifiers for in-memory use and
' never reach the XML.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> Public Class detallistaLineItemTotalLineAmountGrossAmount

    ''' <summary>
    ''' Holds the value behind Amount; it starts at Decimal zero, and the field initializer does not
    ''' go through the setter, so the flag below starts False.
    ''' </summary>
    Private amountField As Decimal

    ''' <summary>
    ''' Tracks whether Amount counts as present; it is hidden from debugger views and exposed
    ''' through AmountSpecified.
    ''' </summary>
    <DebuggerBrowsable(DebuggerBrowsableState.Never)> _
    Private _AmountSpecified As Boolean

    ''' <summary>
    ''' The setter re-derives the presence flag on every assignment: assigning 150.5 sets
    ''' AmountSpecified to True, and assigning Utilities.DEFAULT_DECIMAL afterwards sets it back to
    ''' False, so the element is dropped again.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            Return Me.amountField
        End Get
        Set(ByVal value As Decimal)
            Me.amountField = value
            If (value = Utilities.DEFAULT_DECIMAL) Then
                Me.AmountSpecified = False
            Else
                Me.AmountSpecified = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML, while XmlSerializer's Specified naming
    ''' convention reads it to decide whether Amount is written. Setting it directly overrides the
    ''' setter's choice only until the next Amount assignment.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AmountSpecified() As Boolean
        Get
            Return Me._AmountSpecified
        End Get
        Set(ByVal value As Boolean)
            Me._AmountSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Unlike the gross amount, this class has no Specified flag, so Amount is written whenever the
''' object is serialized, including when it is zero.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> Public Class detallistaLineItemTotalLineAmountNetAmount

    Private amountField As Decimal

    Public Property Amount() As Decimal
        Get
            Return Me.amountField
        End Get
        Set(ByVal value As Decimal)
            Me.amountField = value
        End Set
    End Property
End Class

''' <summary>
''' Carries a single Amount with no presence flag, so a zero total is still emitted as a value.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> Public Class detallistaTotalAmount

    Private amountField As Decimal

    Public Property Amount() As Decimal
        Get
            Return Me.amountField
        End Get
        Set(ByVal value As Decimal)
            Me.amountField = value
        End Set
    End Property
End Class

''' <summary>
''' Describes one allowance or charge at document total level; specialServicesType and Amount
''' serialize as child elements, and only allowanceOrChargeType is an attribute.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> Public Class detallistaTotalAllowanceCharge

    ''' <summary>
    ''' Backing store for ID, which XmlIgnore excludes from serialization.
    ''' </summary>
    Private _ID As Integer
    Private specialServicesTypeField As String

    ''' <summary>
    ''' The initializer sets the field without running the setter, so Amount starts equal to
    ''' DEFAULT_DECIMAL while _AmountSpecified stays False, which matches what the setter would
    ''' produce for that value.
    ''' </summary>
    Private amountField As Decimal = Utilities.DEFAULT_DECIMAL

    Private allowanceOrChargeTypeField As String

    <DebuggerBrowsable(DebuggerBrowsableState.Never)> _
    Private _AmountSpecified As Boolean
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property

    Public Property specialServicesType() As String
        Get
            Return Me.specialServicesTypeField
        End Get
        Set(ByVal value As String)
            Me.specialServicesTypeField = value
        End Set
    End Property

    ''' <summary>
    ''' The comparison is written the other way round from the gross amount setter, but the outcome
    ''' is the same: only a value other than Utilities.DEFAULT_DECIMAL marks the amount as
    ''' specified.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            Return Me.amountField
        End Get
        Set(ByVal value As Decimal)
            Me.amountField = value
            If (value <> Utilities.DEFAULT_DECIMAL) Then
                Me.AmountSpecified = True
            Else
                Me.AmountSpecified = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read by XmlSerializer through the Specified convention; when it is False, the Amount element
    ''' is left out even if a value was assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property AmountSpecified() As Boolean
        Get
            Return Me._AmountSpecified
        End Get
        Set(ByVal value As Boolean)
            Me._AmountSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an attribute on the enclosing element rather than as a child element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property allowanceOrChargeType() As String
        Get
            Return Me.allowanceOrChargeTypeField
        End Get
        Set(ByVal value As String)
            Me.allowanceOrChargeTypeField = value
        End Set
    End Property
End Class

''' <summary>
''' Complemento Divisas versión 1.0
''' http://www.sat.gob.mx/cfd/divisas
''' </summary>
<Serializable()> _
Public Class Divisas
    
'<xs:attribute name="version" type="xs:string" use="required" fixed="1.0">
'<xs:attribute name="tipoOperacion" type="xs:string" use="required">

    <XmlAttribute()> _
    Property version As String = "1.0"
    ''' <summary>
    ''' Has no default, so it stays Nothing until assigned, and XmlSerializer omits a Nothing string
    ''' attribute. version, by contrast, always starts as "1.0".
    ''' </summary>
    <XmlAttribute()> _
    Property tipoOperacion As String
End Class

''' <summary>
''' Complemento Donatarias
''' </summary>
''' http://www.sat.gob.mx/donat
<System.SerializableAttribute()> _
Public Class Donatarias
    ''' <summary>
    ''' Stores the authorization date already normalized by the property setter below.
    ''' </summary>
    Private _fechaAutorizacion As String

    ''' <summary>
    ''' DataMember marks the member for contract-based serializers, and XmlAttribute fixes the XML
    ''' attribute name; version starts as "1.1".
    ''' </summary>
    <DataMember()> _
    <XmlAttribute("version")> _
Public Property version As String = "1.1"
    <DataMember()> _
    <XmlAttribute("noAutorizacion")> _
Public Property noAutorizacion As String

    ''' <summary>
    ''' The setter parses the incoming text with Conversiones.CDate2 and stores it reformatted as
    ''' "yyyy-MM-dd", so the getter returns only year, month and day, with any time part dropped.
    ''' Because XmlSerializer also uses this setter when reading, deserialized values are normalized
    ''' the same way.
    ''' </summary>
    <XmlAttribute()> _
    Public Property fechaAutorizacion As String
        Set(value As String)
            _fechaAutorizacion = Utilities.Date2Str(Conversiones.CDate2(value), "yyyy-MM-dd")
        End Set
        Get
            Return _fechaAutorizacion
        End Get
    End Property
    <DataMember()> _
    <XmlAttribute("leyenda")> _
Public Property leyenda As String
End Class

''' <summary>
''' Fuel account statement in its 1.1 shape; Version and TipoOperacion start as "1.1" and "Tarjeta"
''' and can be overwritten.
''' </summary>
<System.SerializableAttribute()> _
Public Class EstadoDeCuentaCombustible
    ''' <summary>
    ''' Serialized as one wrapper element holding one ConceptoEstadoDeCuentaCombustible child per
    ''' list item; when the list is Nothing, the wrapper is omitted.
    ''' </summary>
    <XmlArrayItemAttribute("ConceptoEstadoDeCuentaCombustible", IsNullable:=False)> _
    Property Conceptos As List(Of EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustible)
    <XmlAttributeAttribute()> _
Property Version As String = "1.1"
    <XmlAttributeAttribute()> _
Property TipoOperacion As String = "Tarjeta"
    <XmlAttributeAttribute()> _
Property NumeroDeCuenta As String

    ''' <summary>
    ''' SubTotal and Total are plain values, not computed from Conceptos, so the caller must keep
    ''' them consistent with the concept amounts.
    ''' </summary>
    <XmlAttributeAttribute()> _
Property SubTotal As Decimal

    <XmlAttributeAttribute()> _
Property Total As Decimal
End Class

''' <summary>
''' One fuel purchase line in the statement namespace, with its taxes held in Traslados.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/EstadoDeCuentaCombustible")> _
Public Class EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustible
    Private _ID As String
    ''' <summary>
    ''' ID is excluded from the XML by XmlIgnore and serves only as an in-memory identifier.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    Property ID As String
        Set(value As String)
            _ID = value
        End Set
        Get
            Return _ID
        End Get
    End Property

    ''' <summary>
    ''' Written as a Traslados wrapper element with one Traslado child per item.
    ''' </summary>
    <XmlArrayItemAttribute("Traslado", IsNullable:=False)> _
    Property Traslados As List(Of EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustibleTraslado)

    <XmlAttributeAttribute()> _
    Property Identificador As String

    ''' <summary>
    ''' The setter parses the value with Conversiones.CDate2 and stores it reformatted by
    ''' Utilities.Date2Str using the ISO8601Sortable_s format, so any input date form the parser
    ''' accepts comes back from the getter in that one layout.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Public Property Fecha As String
        Set(value As String)
            _Fecha = Utilities.Date2Str(Conversiones.CDate2(value), Utilities.DateFrmt.ISO8601Sortable_s)
        End Set
        Get
            Return _Fecha
        End Get
    End Property
    ''' <summary>
    ''' Backing store for Fecha; in VB it may be declared after the property that uses it.
    ''' </summary>
    Private _Fecha As String

    <XmlAttributeAttribute()> _
    Property Rfc As String

    <XmlAttributeAttribute()> _
    Property ClaveEstacion As String

    <XmlAttributeAttribute()> _
    Property TAR As String
    Private _TARSpecified As Boolean
    
    <XmlAttributeAttribute()> _
    Property Cantidad As Decimal

    <XmlAttributeAttribute()> _
    Property NoIdentificacion As String

    <XmlAttributeAttribute()> _
    Property Unidad As String

    <XmlAttributeAttribute()> _
    Property NombreCombustible As String

    <XmlAttributeAttribute()> _
    Property FolioOperacion As String

    ''' <summary>
    ''' ValorUnitario and Importe are independent values; nothing here derives Importe from Cantidad
    ''' times ValorUnitario.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Property ValorUnitario As Decimal

    <XmlAttributeAttribute()> _
    Property Importe As Decimal
End Class

''' <summary>
''' One tax transfer on a fuel concept; its ID is excluded from the XML.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/EstadoDeCuentaCombustible")> _
Public Class EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustibleTraslado
    <XmlIgnoreAttribute()> _
    Property ID As String

    <XmlAttributeAttribute()> _
    Property Impuesto As String

    ''' <summary>
    ''' The XML attribute name is taken from the property name, so this class writes TasaoCuota,
    ''' while the ecc12 class below writes TasaOCuota.
    ''' </summary>
    <XmlAttributeAttribute()> _
    Property TasaoCuota As Decimal

    <XmlAttributeAttribute()> _
    Property Importe As Decimal
End Class

Namespace ecc12
''' <summary>
''' Root of the 1.2 statement, fixed by XmlRoot to its own namespace. Inside ecc12 the concept and
''' traslado type names resolve to the ecc12 classes, not to the outer classes of the same name.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/EstadoDeCuentaCombustible12"), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.sat.gob.mx/EstadoDeCuentaCombustible12", IsNullable:=False)> _
Public Class EstadoDeCuentaCombustible12
    ''' <summary>
    ''' Starts as Nothing; until a list is assigned, no Conceptos element is written.
    ''' </summary>
    Private conceptosField As List(Of EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustible)

    Private versionField As String

    Private tipoOperacionField As String

    Private numeroDeCuentaField As String

    Private subTotalField As Decimal

    Private totalField As Decimal

    ''' <summary>
    ''' Sets the fixed defaults "1.2" and "Tarjeta". XmlSerializer runs this parameterless
    ''' constructor when reading, then overwrites these fields with any attribute values found in
    ''' the document.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.versionField = "1.2"
        Me.tipoOperacionField = "Tarjeta"
    End Sub

    ''' <summary>
    ''' Same wrapper-and-item layout as the 1.1 statement, but its items are the ecc12 concept type.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ConceptoEstadoDeCuentaCombustible", IsNullable:=False)> _
    Public Property Conceptos() As List(Of EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustible)
        Get
            Return Me.conceptosField
        End Get
        Set(ByVal value As List(Of EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustible))
            Me.conceptosField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Version() As String
        Get
            Return Me.versionField
        End Get
        Set(ByVal value As String)
            Me.versionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TipoOperacion() As String
        Get
            Return Me.tipoOperacionField
        End Get
        Set(ByVal value As String)
            Me.tipoOperacionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NumeroDeCuenta() As String
        Get
            Return Me.numeroDeCuentaField
        End Get
        Set(ByVal value As String)
            Me.numeroDeCuentaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property SubTotal() As Decimal
        Get
            Return Me.subTotalField
        End Get
        Set(ByVal value As Decimal)
            Me.subTotalField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Total() As Decimal
        Get
            Return Me.totalField
        End Get
        Set(ByVal value As Decimal)
            Me.totalField = value
        End Set
    End Property
End Class

''' <summary>
''' A 1.2 concept line: compared with the outer class it adds TipoCombustible, drops
''' NoIdentificacion and TAR, and stores Fecha as a DateTime instead of a normalized string.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/EstadoDeCuentaCombustible12")> _
Public Class EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustible
    Private _ID As String
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ID() As String
        Set(ByVal value As String)
            _ID = value
        End Set
        Get
            Return _ID
        End Get
    End Property
    Private trasladosField As List(Of EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustibleTraslado)

    Private identificadorField As String

    ''' <summary>
    ''' If it is never assigned, it keeps DateTime.MinValue and is still written, because no
    ''' Specified flag guards it.
    ''' </summary>
    Private fechaField As DateTime

    Private rfcField As String

    Private claveEstacionField As String

    Private cantidadField As Decimal

    Private tipoCombustibleField As String

    Private unidadField As String

    Private nombreCombustibleField As String

    Private folioOperacionField As String

    Private valorUnitarioField As Decimal

    Private importeField As Decimal

    <System.Xml.Serialization.XmlArrayItemAttribute("Traslado", IsNullable:=False)> _
    Public Property Traslados() As List(Of EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustibleTraslado)
        Get
            Return Me.trasladosField
        End Get
        Set(ByVal value As List(Of EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustibleTraslado))
            Me.trasladosField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Identificador() As String
        Get
            Return Me.identificadorField
        End Get
        Set(ByVal value As String)
            Me.identificadorField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer formats a DateTime attribute itself in xs:dateTime form, so no string
    ''' normalization happens in this setter.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Fecha() As DateTime
        Get
            Return Me.fechaField
        End Get
        Set(ByVal value As DateTime)
            Me.fechaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Rfc() As String
        Get
            Return Me.rfcField
        End Get
        Set(ByVal value As String)
            Me.rfcField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ClaveEstacion() As String
        Get
            Return Me.claveEstacionField
        End Get
        Set(ByVal value As String)
            Me.claveEstacionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Cantidad() As Decimal
        Get
            Return Me.cantidadField
        End Get
        Set(ByVal value As Decimal)
            Me.cantidadField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TipoCombustible() As String
        Get
            Return Me.tipoCombustibleField
        End Get
        Set(ByVal value As String)
            Me.tipoCombustibleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Unidad() As String
        Get
            Return Me.unidadField
        End Get
        Set(ByVal value As String)
            Me.unidadField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NombreCombustible() As String
        Get
            Return Me.nombreCombustibleField
        End Get
        Set(ByVal value As String)
            Me.nombreCombustibleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property FolioOperacion() As String
        Get
            Return Me.folioOperacionField
        End Get
        Set(ByVal value As String)
            Me.folioOperacionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ValorUnitario() As Decimal
        Get
            Return Me.valorUnitarioField
        End Get
        Set(ByVal value As Decimal)
            Me.valorUnitarioField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Importe() As Decimal
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Decimal)
            Me.importeField = value
        End Set
    End Property
End Class

''' <summary>
''' Tax transfer for a 1.2 concept line, matched to the 1.2 namespace.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/EstadoDeCuentaCombustible12")> _
Public Class EstadoDeCuentaCombustibleConceptoEstadoDeCuentaCombustibleTraslado
    Private _ID As String
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ID() As String
        Set(ByVal value As String)
            _ID = value
        End Set
        Get
            Return _ID
        End Get
    End Property
    Private impuestoField As String

    Private tasaOCuotaField As Decimal

    Private importeField As Decimal

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Impuesto() As String
        Get
            Return Me.impuestoField
        End Get
        Set(ByVal value As String)
            Me.impuestoField = value
        End Set
    End Property

    ''' <summary>
    ''' Rate or fee value written as attribute TasaOCuota; it is not checked against Importe.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TasaOCuota() As Decimal
        Get
            Return Me.tasaOCuotaField
        End Get
        Set(ByVal value As Decimal)
            Me.tasaOCuotaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Importe() As Decimal
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Decimal)
            Me.importeField = value
        End Set
    End Property
End Class
End Namespace

''' <summary>
''' Comprobante Gastos Hidrocarburos
'''http://www.sat.gob.mx/cfd/GastosHidrocarburos.xsd
''' </summary>
<Serializable()> _
<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburos
    ''' <summary>
    ''' XmlElement on a list writes each item as a repeated Erogacion element directly under the
    ''' root, with no wrapper, unlike the XmlArrayItem lists used by the fuel statement.
    ''' </summary>
    <XmlElement("Erogacion")> _
    Property Erogacion As List(Of GastosHidrocarburosErogacion)
    ''' <summary>
    ''' Version starts as "1.0"; NumeroContrato and AreaContractual have no defaults and are omitted
    ''' while they are Nothing.
    ''' </summary>
    <XmlAttribute()> _
    Property Version As String = "1.0"
    <XmlAttribute()> _
Property NumeroContrato As String
    <XmlAttribute()> _
Property AreaContractual As String
End Class

''' <summary>
''' Gastos Hidrocarburos Erogacion
''' </summary>
<System.Serializable(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class GastosHidrocarburosErogacion
    ''' <summary>
    ''' Each of these three lists is written as repeated elements with the given name, and a Nothing
    ''' list writes none of them.
    ''' </summary>
    <XmlElement("DocumentoRelacionado")> _
    Property DocumentoRelacionado As List(Of GastosHidrocarburosErogacionDocumentoRelacionado)
    <XmlElement("Actividades")> _
    Property Actividades As List(Of GastosHidrocarburosErogacionActividades)
    <XmlElement("CentroCostos")> _
    Property CentroCostos As List(Of GastosHidrocarburosErogacionCentroCostos)
    <XmlAttribute()> _
    Property TipoErogacion As String

    ''' <summary>
    ''' The attribute is written under the property name MontocuErogacion exactly as spelled, and
    ''' nothing checks it against Porcentaje.
    ''' </summary>
    <XmlAttribute()> _
    Property MontocuErogacion As Decimal

    <XmlAttribute()> _
    Property Porcentaje As Decimal
    ''' <summary>
    ''' Excluded from XML by XmlIgnore; it identifies the expense only in memory.
    ''' </summary>
    <XmlIgnore()> _
    Property ID As String
End Class
