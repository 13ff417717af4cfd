' Object model serialized by XmlSerializer. The root renovacionysustitucionvehiculos holds two
' optional child elements, DecretoRenovVehicular and DecretoSustitVehicular, plus the attributes
' Version, which defaults to "1.0", and TipoDeDecreto. The DecretoRenovVehicular branch holds a
' repeated list of VehiculosUsadosEnajenadoPermAlFab entries and one
' VehiculoNuvoSemEnajenadoFabAlPerm, while DecretoSustitVehicular holds one object of each of two
' types. Each nested class sets its XML type namespace through XmlType, and scalar values are
' written as attributes. Nothing here ties TipoDeDecreto to which branch is filled; whichever
' child objects are non-Nothing are written.
Imports System.Xml.Serialization
<Serializable()>
Public Class renovacionysustitucionvehiculos
    Private decretoRenovVehicularField As renovacionysustitucionvehiculosDecretoRenovVehicular
    Private decretoSustitVehicularField As renovacionysustitucionvehiculosDecretoSustitVehicular
    ''' <summary>
    ''' Defaults to "1.0", so the Version attribute is written even when a caller never sets it.
    ''' </summary>
    Private versionField As String = "1.0"
    Private tipoDeDecretoField As String
    ''' <summary>
    ''' With no XmlElement attribute, the element takes the property's name, and it is omitted while
    ''' the value is Nothing.
    ''' </summary>
    Public Property DecretoRenovVehicular() As renovacionysustitucionvehiculosDecretoRenovVehicular
        Get
            Return Me.decretoRenovVehicularField
        End Get
        Set
            Me.decretoRenovVehicularField = Value
        End Set
    End Property
    ''' <summary>
    ''' DecretoSustitVehicular follows the same rule: it is omitted while Nothing, and it can be set
    ''' alongside DecretoRenovVehicular.
    ''' </summary>
    Public Property DecretoSustitVehicular() As renovacionysustitucionvehiculosDecretoSustitVehicular
        Get
            Return Me.decretoSustitVehicularField
        End Get
        Set
            Me.decretoSustitVehicularField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Version() As String
        Get
            Return Me.versionField
        End Get
        Set
            Me.versionField = Value
        End Set
    End Property
    ''' <summary>
    ''' TipoDeDecreto is a free string; no code here checks it against which decree object is set.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TipoDeDecreto() As String
        Get
            Return Me.tipoDeDecretoField
        End Get
        Set
            Me.tipoDeDecretoField = Value
        End Set
    End Property
End Class


''' <summary>
''' AnonymousType True tells XmlSerializer that this class stands for an inline schema type, so it
''' carries no type name of its own; the Namespace value applies to its XML type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"),
 System.SerializableAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/renovacionysustitucionvehiculos")>
Public Class renovacionysustitucionvehiculosDecretoSustitVehicular

    Private vehiculoUsadoEnajenadoPermAlFabField As renovacionysustitucionvehiculosDecretoSustitVehicularVehiculoUsadoEnajenadoPermAlFab
    Private vehiculoNuvoSemEnajenadoFabAlPermField As renovacionysustitucionvehiculosDecretoSustitVehicularVehiculoNuvoSemEnajenadoFabAlPerm
    Private vehEnajField As String

    ''' <summary>
    ''' Child objects without XmlElement attributes serialize as elements named after their
    ''' properties, and they are skipped while Nothing.
    ''' </summary>
    Public Property VehiculoUsadoEnajenadoPermAlFab() _
        As renovacionysustitucionvehiculosDecretoSustitVehicularVehiculoUsadoEnajenadoPermAlFab
        Get
            Return Me.vehiculoUsadoEnajenadoPermAlFabField
        End Get
        Set
            Me.vehiculoUsadoEnajenadoPermAlFabField = Value
        End Set
    End Property

    Public Property VehiculoNuvoSemEnajenadoFabAlPerm() _
        As renovacionysustitucionvehiculosDecretoSustitVehicularVehiculoNuvoSemEnajenadoFabAlPerm
        Get
            Return Me.vehiculoNuvoSemEnajenadoFabAlPermField
        End Get
        Set
            Me.vehiculoNuvoSemEnajenadoFabAlPermField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VehEnaj() As String
        Get
            Return Me.vehEnajField
        End Get
        Set
            Me.vehEnajField = Value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"),
 System.SerializableAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/renovacionysustitucionvehiculos")>
Public Class renovacionysustitucionvehiculosDecretoRenovVehicular

    ''' <summary>
    ''' The list is Nothing until assigned, so callers must create it before adding vehicles.
    ''' </summary>
    Private vehiculosUsadosEnajenadoPermAlFabField As List(of renovacionysustitucionvehiculosDecretoRenovVehicularVehiculosUsadosEnajenadoPermAlFab)

    Private vehiculoNuvoSemEnajenadoFabAlPermField _
            As renovacionysustitucionvehiculosDecretoRenovVehicularVehiculoNuvoSemEnajenadoFabAlPerm

    Private vehEnajField As String

    ''' <summary>
    ''' XmlElement on a List writes each item as a sibling element with this name directly under the
    ''' decree element, with no wrapper element, unlike the XmlArrayItem lists in
    ''' PagosPagoImpuestos. A Nothing or empty list writes no elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("VehiculosUsadosEnajenadoPermAlFab")>
    Public Property VehiculosUsadosEnajenadoPermAlFab() As _
            List(of renovacionysustitucionvehiculosDecretoRenovVehicularVehiculosUsadosEnajenadoPermAlFab)
        Get
            Return Me.vehiculosUsadosEnajenadoPermAlFabField
        End Get
        Set
            Me.vehiculosUsadosEnajenadoPermAlFabField = Value
        End Set
    End Property

    Public Property VehiculoNuvoSemEnajenadoFabAlPerm() _
        As renovacionysustitucionvehiculosDecretoRenovVehicularVehiculoNuvoSemEnajenadoFabAlPerm
        Get
            Return Me.vehiculoNuvoSemEnajenadoFabAlPermField
        End Get
        Set
            Me.vehiculoNuvoSemEnajenadoFabAlPermField = Value
        End Set
    End Property

    ''' <summary>
    ''' Same VehEnaj attribute as in DecretoSustitVehicular, written from an unchecked string.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property VehEnaj() As String
        Get
            Return Me.vehEnajField
        End Get
        Set
            Me.vehEnajField = Value
        End Set
    End Property

End Class

''' <summary>
''' Each object in the VehiculosUsadosEnajenadoPermAlFab list becomes one element whose details are
''' attributes. Only FechaRegulVeh uses a Specified flag, so the other value-type attributes are
''' always written.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"),
 System.SerializableAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/renovacionysustitucionvehiculos")>
Public Class renovacionysustitucionvehiculosDecretoRenovVehicularVehiculosUsadosEnajenadoPermAlFab
    ''' <summary>
    ''' _ID backs the ID property, which XmlIgnore keeps out of the XML.
    ''' </summary>
    Private _ID As String
    ''' <summary>
    ''' PrecioVehUsado has no Specified flag, so as a value type it is always written, as 0 when
    ''' never set.
    ''' </summary>
    Private precioVehUsadoField As Decimal
    Private tipoVehField As String
    Private marcaField As String
    Private tipooClaseField As String
    ''' <summary>
    ''' Año is an Integer with no Specified flag, so the attribute is always present, holding 0 if
    ''' unset.
    ''' </summary>
    Private añoField As Integer
    Private modeloField As String
    Private nIVField As String
    Private numSerieField As String
    Private numPlacasField As String
    Private numMotorField As String
    Private numFolTarjCirField As String
    Private numPedImField As String
    Private aduanaField As String
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property PrecioVehUsado() As Decimal
        Get
            Return Me.precioVehUsadoField
        End Get
        Set
            Me.precioVehUsadoField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TipoVeh() As String
        Get
            Return Me.tipoVehField
        End Get
        Set
            Me.tipoVehField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Marca() As String
        Get
            Return Me.marcaField
        End Get
        Set
            Me.marcaField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property TipooClase() As String
        Get
            Return Me.tipooClaseField
        End Get
        Set
            Me.tipooClaseField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Año() As Integer
        Get
            Return Me.añoField
        End Get
        Set
            Me.añoField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Modelo() As String
        Get
            Return Me.modeloField
        End Get
        Set
            Me.modeloField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property NIV() As String
        Get
            Return Me.nIVField
        End Get
        Set
            Me.nIVField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property NumSerie() As String
        Get
            Return Me.numSerieField
        End Get
        Set
            Me.numSerieField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property NumPlacas() As String
        Get
            Return Me.numPlacasField
        End Get
        Set
            Me.numPlacasField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property NumMotor() As String
        Get
            Return Me.numMotorField
        End Get
        Set
            Me.numMotorField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property NumFolTarjCir() As String
        Get
            Return Me.numFolTarjCirField
        End Get
        Set
            Me.numFolTarjCirField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property NumPedIm() As String
        Get
            Return Me.numPedImField
        End Get
        Set
            Me.numPedImField = Value
        End Set
    End Property
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Aduana() As String
        Get
            Return Me.aduanaField
        End Get
        Set
            Me.aduanaField = Value
        End Set
    End Property
    ''' <summary>
    ''' Backing field for FechaRegulVeh; its default is the same 1/1/0001 value that the setter
    ''' treats as empty.
    ''' </summary>
    Private fechaRegulVehField As Date
    ''' <summary>
    ''' Set by the FechaRegulVeh setter; while it is False the serializer leaves out the
    ''' FechaRegulVeh attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FechaRegulVehSpecified As Boolean

    ''' <summary>
    ''' DataType date writes only the calendar date in yyyy-MM-dd form, so any time of day in the
    ''' stored value is dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>
    Public Property FechaRegulVeh() As Date
        Get
            Return Me.fechaRegulVehField
        End Get
        Set
            ' The comparison uses the result of Conversiones.CDate2, but the field stores the
            ' original Value.
            Dim fechaValor As Date = Conversiones.CDate2(Value)
            ' New DateTime(0001, 1, 1, 0, 0, 0) equals Date.MinValue, which is also what Nothing
            ' means for a Date.
            Dim fechaMinima As Date = New DateTime(0001, 1, 1, 00, 00, 00)

            ' Example: if Conversiones.CDate2 returns 1/1/0001, the Else branch clears the field
            ' and the flag, and the attribute is omitted; any other result keeps the passed Value
            ' and marks it for output.
            If fechaValor <> CDate(fechaMinima) Then
                Me.fechaRegulVehField = Value
                FechaRegulVehSpecified = True
            Else
                ' Assigning Nothing to a Date gives Date.MinValue, so the getter then returns
                ' 1/1/0001.
                Me.fechaRegulVehField = Nothing
                FechaRegulVehSpecified = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Foliofiscal is an optional string attribute, omitted while Nothing.
    ''' </summary>
    Private foliofiscalField As String
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Foliofiscal() As String
        Get
            Return Me.foliofiscalField
        End Get
        Set
            Me.foliofiscalField = Value
        End Set
    End Property
End Class

''' <summary>
''' Holds the VehiculoNuvoSemEnajenadoFabAlPerm entry of DecretoRenovVehicular. Modelo, NumPlacas
''' and RFC are strings that are left out while Nothing. Año is an Integer with no Specified flag,
''' so it is always written, as 0 if unset.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"),
 System.SerializableAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/renovacionysustitucionvehiculos")>
Public Class renovacionysustitucionvehiculosDecretoRenovVehicularVehiculoNuvoSemEnajenadoFabAlPerm
    Private añoField As Integer
    Private modeloField As String
    Private numPlacasField As String
    Private rFCField As String

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Año() As Integer
        Get
            Return Me.añoField
        End Get
        Set
            Me.añoField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Modelo() As String
        Get
            Return Me.modeloField
        End Get
        Set
            Me.modeloField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property NumPlacas() As String
        Get
            Return Me.numPlacasField
        End Get
        Set
            Me.numPlacasField = Value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property RFC() As String
        Get
            Return Me.rFCField
        End Get
        Set
            Me.rFCField = Value
        End Set
    End Property
End Class
