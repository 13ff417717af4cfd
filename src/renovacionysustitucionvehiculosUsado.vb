' Declares one XML-serializable class for a used vehicle, with every property written as an
' attribute of an anonymous type in the renovacionysustitucionvehiculos namespace. Each property
' is a plain wrapper around its field and does no checking, so values pass through as given except
' where the attribute's declared type fixes the form.
Imports System.Xml.Serialization

#Region "VEHICULOS USADOS"

''' <summary>
''' Attribute names match the property names exactly, including Año and the spelling of TipooClase
''' and NumFolAvisoint. Renaming a property changes the XML this class writes and accepts.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.sat.gob.mx/renovacionysustitucionvehiculos")>  _
Public Class renovacionysustitucionvehiculosDecretoSustitVehicularVehiculoUsadoEnajenadoPermAlFab
    
    Private precioVehUsadoField As Decimal
    
    Private tipoVehField As String
    
    Private marcaField As String
    
    Private tipooClaseField As String
    
    Private añoField As Integer
    
    Private modeloField As String
    
    Private nIVField As String
    
    Private numSerieField As String
    
    Private numPlacasField As String
    
    Private numMotorField As String
    
    Private numFolTarjCirField As String
    
    Private numFolAvisointField As String
    
    Private numPedImField As String
    
    Private aduanaField As String
    
    Private fechaRegulVehField As Date
    
    Private foliofiscalField As String

    ''' <summary>
    ''' A Decimal with no Specified flag, so PrecioVehUsado is always written, as 0 when never set;
    ''' the same holds for the Integer Año.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property PrecioVehUsado() As Decimal
        Get
            Return Me.precioVehUsadoField
        End Get
        Set
            Me.precioVehUsadoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TipoVeh() As String
        Get
            Return Me.tipoVehField
        End Get
        Set
            Me.tipoVehField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Marca() As String
        Get
            Return Me.marcaField
        End Get
        Set
            Me.marcaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property TipooClase() As String
        Get
            Return Me.tipooClaseField
        End Get
        Set
            Me.tipooClaseField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Año() As Integer
        Get
            Return Me.añoField
        End Get
        Set
            Me.añoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Modelo() As String
        Get
            Return Me.modeloField
        End Get
        Set
            Me.modeloField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NIV() As String
        Get
            Return Me.nIVField
        End Get
        Set
            Me.nIVField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumSerie() As String
        Get
            Return Me.numSerieField
        End Get
        Set
            Me.numSerieField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumPlacas() As String
        Get
            Return Me.numPlacasField
        End Get
        Set
            Me.numPlacasField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumMotor() As String
        Get
            Return Me.numMotorField
        End Get
        Set
            Me.numMotorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumFolTarjCir() As String
        Get
            Return Me.numFolTarjCirField
        End Get
        Set
            Me.numFolTarjCirField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumFolAvisoint() As String
        Get
            Return Me.numFolAvisointField
        End Get
        Set
            Me.numFolAvisointField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property NumPedIm() As String
        Get
            Return Me.numPedImField
        End Get
        Set
            Me.numPedImField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Aduana() As String
        Get
            Return Me.aduanaField
        End Get
        Set
            Me.aduanaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataType date makes XmlSerializer write only the date part in xs:date form, year-month-day,
    ''' dropping the time of day. On reading, such text comes back as midnight of that date.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="date")>  _
    Public Property FechaRegulVeh() As Date
        Get
            Return Me.fechaRegulVehField
        End Get
        Set
            Me.fechaRegulVehField = value
        End Set
    End Property
    
    ''' <summary>
    ''' String attributes such as Foliofiscal are omitted when Nothing and written verbatim
    ''' otherwise; no length or pattern is checked here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Foliofiscal() As String
        Get
            Return Me.foliofiscalField
        End Get
        Set
            Me.foliofiscalField = value
        End Set
    End Property
End Class

#End Region
