' Holds one fuel-consumption concept and its tax breakdown as plain data objects that
' XmlSerializer maps to XML. The outer class writes each scalar as an attribute and nests its list
' of the second class under a wrapper element, and each item of that list writes its own three
' values as attributes. No accessor runs any logic, so amounts such as importe are stored exactly
' as callers set them, and nothing checks them against cantidad, valorUnitario or the nested
' amounts.
Imports System.Xml.Serialization

<Serializable()> _
Public Class ConsumoDeCombustiblesConceptoConsumoDeCombustibles

    ''' <summary>
    ''' Starts as Nothing, so callers must assign a list before adding entries; while it is Nothing
    ''' the serializer writes no Determinados wrapper at all.
    ''' </summary>
    Private determinadosField As List(Of ConsumoDeCombustiblesConceptoConsumoDeCombustiblesDeterminado)
    Private identificadorField As String
    ''' <summary>
    ''' A Date attribute with no Specified companion is written on every serialization, so an fecha
    ''' that was never set goes out as the type's default value instead of being left out.
    ''' </summary>
    Private fechaField As Date
    Private rfcField As String
    Private claveEstacionField As String
    Private tipoCombustibleField As String
    ''' <summary>
    ''' Decimal attributes are value types with no Specified flag, so cantidad, valorUnitario and
    ''' importe are always emitted, and one that was never set is written as 0.
    ''' </summary>
    Private cantidadField As Decimal
    Private nombreCombustibleField As String
    Private folioOperacionField As String
    Private valorUnitarioField As Decimal
    Private importeField As Decimal

    ''' <summary>
    ''' Items serialize as Determinado elements inside one wrapper element that takes this
    ''' property's name, so renaming the property changes the wrapper name in the XML.
    ''' </summary>
    <XmlArrayItem("Determinado", IsNullable:=False)> _
    Public Property Determinados() As List(Of ConsumoDeCombustiblesConceptoConsumoDeCombustiblesDeterminado)
        Get
            Return Me.determinadosField
        End Get
        Set(ByVal value As List(Of ConsumoDeCombustiblesConceptoConsumoDeCombustiblesDeterminado))
            Me.determinadosField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property identificador() As String
        Get
            Return Me.identificadorField
        End Get
        Set(ByVal value As String)
            Me.identificadorField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property fecha() As Date
        Get
            Return Me.fechaField
        End Get
        Set(ByVal value As Date)
            Me.fechaField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property rfc() As String
        Get
            Return Me.rfcField
        End Get
        Set(ByVal value As String)
            Me.rfcField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property claveEstacion() As String
        Get
            Return Me.claveEstacionField
        End Get
        Set(ByVal value As String)
            Me.claveEstacionField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property tipoCombustible() As String
        Get
            Return Me.tipoCombustibleField
        End Get
        Set(ByVal value As String)
            Me.tipoCombustibleField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property cantidad() As Decimal
        Get
            Return Me.cantidadField
        End Get
        Set(ByVal value As Decimal)
            Me.cantidadField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property nombreCombustible() As String
        Get
            Return Me.nombreCombustibleField
        End Get
        Set(ByVal value As String)
            Me.nombreCombustibleField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property folioOperacion() As String
        Get
            Return Me.folioOperacionField
        End Get
        Set(ByVal value As String)
            Me.folioOperacionField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property valorUnitario() As Decimal
        Get
            Return Me.valorUnitarioField
        End Get
        Set(ByVal value As Decimal)
            Me.valorUnitarioField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property importe() As Decimal
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Decimal)
            Me.importeField = value
        End Set
    End Property
End Class

''' <summary>
''' One tax line of the breakdown, written entirely as attributes; both decimals are always emitted,
''' so an unset tasaOCuota or importe appears as 0, while a Nothing impuesto is simply omitted.
''' </summary>
<Serializable()> _
Public Class ConsumoDeCombustiblesConceptoConsumoDeCombustiblesDeterminado

    Private impuestoField As String
    Private tasaOCuotaField As Decimal
    Private importeField As Decimal

    <XmlAttribute()> _
    Public Property impuesto() As String
        Get
            Return Me.impuestoField
        End Get
        Set(ByVal value As String)
            Me.impuestoField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property tasaOCuota() As Decimal
        Get
            Return Me.tasaOCuotaField
        End Get
        Set(ByVal value As Decimal)
            Me.tasaOCuotaField = value
        End Set
    End Property

    <XmlAttribute()> _
    Public Property importe() As Decimal
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Decimal)
            Me.importeField = value
        End Set
    End Property

End Class
