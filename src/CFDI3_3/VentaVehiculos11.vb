' Maps the vehicle-sale complement of a line item to XML for XmlSerializer. VentaVehiculos11
' carries version, ClaveVehicular and Niv as attributes plus two repeated child lists:
' t_InformacionAduanera records and VentaVehiculosParte parts, and each part can hold its own
' t_InformacionAduanera records. The constructor presets version to 1.1. Every other value is
' stored exactly as assigned, with no checks or computed totals.
Namespace CFDI3_3
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ventavehiculos"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sat.gob.mx/ventavehiculos", IsNullable:=False)> _
Partial Public Class VentaVehiculos11

    Private _version As String

    Private _claveVehicular As String

    Private _niv As String

    ''' <summary>
    ''' Both list fields start as Nothing, so a caller must assign a list before adding items; a
    ''' Nothing list writes no elements.
    ''' </summary>
    Private _InformacionAduanera As List(Of t_InformacionAduanera)

    Private _Partes As List(Of VentaVehiculosParte)

    ''' <summary>
    ''' Presets version to 1.1. XmlSerializer calls this before reading attributes, so input without
    ''' a version attribute still deserializes with 1.1.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.version = "1.1"

    End Sub

    <System.Xml.Serialization.XmlAttributeAttribute()> Public Property version() As String
        Get
            Return _version
        End Get
        Set(ByVal value As String)
            _version = value
        End Set
    End Property

    ''' <summary>
    ''' No name is given, so the attribute is written as ClaveVehicular, with the property's
    ''' capitalisation rather than the field's; Niv below works the same way.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> Public Property ClaveVehicular() As String
        Get
            Return _claveVehicular
        End Get
        Set(ByVal value As String)
            _claveVehicular = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> Public Property Niv() As String
        Get
            Return _niv
        End Get
        Set(ByVal value As String)
            _niv = value
        End Set
    End Property

    ''' <summary>
    ''' Each list item becomes its own InformacionAduanera element directly under this element, with
    ''' no wrapper, and Form Qualified places those elements in the type's namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(ElementName:="InformacionAduanera", Form:=System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property InformacionAduanera() As List(Of t_InformacionAduanera)
        Get
            Return Me._InformacionAduanera
        End Get
        Set(value As List(Of t_InformacionAduanera))
            Me._InformacionAduanera = value
        End Set
    End Property

    ''' <summary>
    ''' The element name is the singular Parte although the property is Partes, so each list item is
    ''' written as one Parte element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(ElementName:="Parte", Form:=System.Xml.Schema.XmlSchemaForm.Qualified)> _
    Public Property Partes() As List(Of VentaVehiculosParte)
        Get
            Return _Partes
        End Get
        Set(ByVal value As List(Of VentaVehiculosParte))
            _Partes = value
        End Set
    End Property

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sat.gob.mx/ventavehiculos", AnonymousType:=False), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sat.gob.mx/ventavehiculos", IsNullable:=True)>
Partial Public Class t_InformacionAduanera

    Private _numero As String

    Private _fecha As System.DateTime

    Private _aduana As String
    ''' <summary>
    ''' XmlIgnore keeps ID out of the XML entirely: it exists only in memory and is Nothing after
    ''' deserialization.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> Public Property ID As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property numero() As String
        Get
            Return Me._numero
        End Get
        Set(ByVal value As String)
            Me._numero = value
        End Set
    End Property

    ''' <summary>
    ''' DataType date writes only the calendar date, so any time of day is dropped on output, and a
    ''' value read back has its time at midnight.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")> _
    Public Property fecha() As Date
        Get
            Return Me._fecha
        End Get
        Set(ByVal value As Date)
            Me._fecha = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property aduana() As String
        Get
            Return Me._aduana
        End Get
        Set(ByVal value As String)
            Me._aduana = value
        End Set
    End Property

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/ventavehiculos")> _
Partial Public Class VentaVehiculosParte

    Private _informacionAduanera As List(Of t_InformacionAduanera)

    Private _cantidad As Decimal

    Private _unidad As String

    Private _noIdentificacion As String

    Private _descripcion As String

    Private _valorUnitario As Decimal

    Private _importe As Decimal
    <System.Xml.Serialization.XmlIgnore()> Public Property ID As String

    ''' <summary>
    ''' Each part has its own InformacionAduanera list, written as repeated elements inside that
    ''' Parte and independent of the root's list.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("InformacionAduanera")> _
    Public Property InformacionAduanera() As List(Of t_InformacionAduanera)
        Get
            Return Me._informacionAduanera
        End Get
        Set(ByVal value As List(Of t_InformacionAduanera))
            Me._informacionAduanera = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal attributes have no Specified companion, so XmlSerializer always writes them, even
    ''' when the value is zero; valorUnitario and importe behave the same way.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property cantidad() As Decimal
        Get
            Return Me._cantidad
        End Get
        Set(ByVal value As Decimal)
            Me._cantidad = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property unidad() As String
        Get
            Return Me._unidad
        End Get
        Set(ByVal value As String)
            Me._unidad = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property noIdentificacion() As String
        Get
            Return Me._noIdentificacion
        End Get
        Set(ByVal value As String)
            Me._noIdentificacion = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property descripcion() As String
        Get
            Return Me._descripcion
        End Get
        Set(ByVal value As String)
            Me._descripcion = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property valorUnitario() As Decimal
        Get
            Return Me._valorUnitario
        End Get
        Set(ByVal value As Decimal)
            Me._valorUnitario = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as assigned, and nothing here computes it from cantidad and
    ''' valorUnitario, so keeping the three consistent is up to the caller.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property importe() As Decimal
        Get
            Return Me._importe
        End Get
        Set(ByVal value As Decimal)
            Me._importe = value
        End Set
    End Property
End Class
End Namespace
