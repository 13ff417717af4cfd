' Describes local taxes for XmlSerializer. ImpuestosLocales holds a version, two totals and two
' lists, and each RetencionLocal or TrasladoLocal item becomes a repeated, namespace-qualified
' element whose tax name, rate and amount are attributes. The totals are stored exactly as set and
' nothing here sums the lists into them, so whoever fills the object keeps them consistent. Every
' value is plain storage with no checks, and each item also carries an integer ID that stays out
' of the XML.
Imports System
Imports System.Collections.Generic
Imports System.Xml
Imports System.Xml.Serialization

<Serializable()> _
Public Class ImpuestosLocales


    ''' <summary>
    ''' Version starts at "1.0". The totals are Decimals without a Specified flag, so both
    ''' attributes are always written, as 0 if never set.
    ''' </summary>
    Private _version As String = "1.0"
    Private _TotaldeRetenciones As Decimal
    Private _TotaldeTraslados As Decimal
    ''' <summary>
    ''' Both lists start as Nothing and are never created here. Callers assign them before adding
    ''' items, and a Nothing list writes no elements.
    ''' </summary>
    Private _RetencionesLocales As List(Of RetencionLocal)
    Private _TrasladosLocales As List(Of TrasladoLocal)

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("version")> _
    Public Property version() As String
        Get
            Return Me._version
        End Get
        Set(ByVal value As String)
            Me._version = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("TotaldeRetenciones")> _
    Public Property TotaldeRetenciones() As Decimal
        Get
            Return Me._TotaldeRetenciones
        End Get
        Set(ByVal value As Decimal)
            Me._TotaldeRetenciones = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("TotaldeTraslados")> _
    Public Property TotaldeTraslados() As Decimal
        Get
            Return Me._TotaldeTraslados
        End Get
        Set(ByVal value As Decimal)
            Me._TotaldeTraslados = value
        End Set
    End Property

    ''' <summary>
    ''' Writes one RetencionesLocales element per RetencionLocal, named after the list rather than
    ''' the item type and qualified in the parent's namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(ElementName:="RetencionesLocales", Form:=Schema.XmlSchemaForm.Qualified)>
    Public Property RetencionesLocales() As List(Of RetencionLocal)
        Get
            Return Me._RetencionesLocales
        End Get
        Set(ByVal value As List(Of RetencionLocal))
            Me._RetencionesLocales = value
        End Set
    End Property

    ''' <summary>
    ''' Same rule for transfers: one TrasladosLocales element per TrasladoLocal, with no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(ElementName:="TrasladosLocales", Form:=Schema.XmlSchemaForm.Qualified)>
    Public Property TrasladosLocales() As List(Of TrasladoLocal)
        Get
            Return Me._TrasladosLocales
        End Get
        Set(ByVal value As List(Of TrasladoLocal))
            Me._TrasladosLocales = value
        End Set
    End Property
End Class

''' <summary>
''' One withheld local tax with its name, rate and amount as separate attributes; Importe is not
''' computed from TasadeRetencion here.
''' </summary>
<Serializable()> _
Public Class RetencionLocal


    Private _ImpLocRetenido As String
    Private _TasadeRetencion As Decimal
    Private _Importe As Decimal
    ''' <summary>
    ''' A public field rather than a property, defaulting to 0 and never serialized.
    ''' </summary>
    <XmlIgnore()>
    Public ID As Integer = 0

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("ImpLocRetenido")> _
    Public Property ImpLocRetenido() As String
        Get
            Return Me._ImpLocRetenido
        End Get
        Set(ByVal value As String)
            Me._ImpLocRetenido = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("TasadeRetencion")> _
    Public Property TasadeRetencion() As Decimal
        Get
            Return Me._TasadeRetencion
        End Get
        Set(ByVal value As Decimal)
            Me._TasadeRetencion = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("Importe")> _
    Public Property Importe() As Decimal
        Get
            Return Me._Importe
        End Get
        Set(ByVal value As Decimal)
            Me._Importe = value
        End Set
    End Property
End Class

''' <summary>
''' Mirror of RetencionLocal for transferred local taxes, with ImpLocTrasladado, TasadeTraslado and
''' Importe attributes and the same in-memory ID.
''' </summary>
<Serializable()> _
Public Class TrasladoLocal


    Private _ImpLocTrasladado As String
    Private _TasadeTraslado As Decimal
    Private _Importe As Decimal
    <XmlIgnore()>
    Public ID As Integer = 0

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("ImpLocTrasladado")> _
    Public Property ImpLocTrasladado() As String
        Get
            Return Me._ImpLocTrasladado
        End Get
        Set(ByVal value As String)
            Me._ImpLocTrasladado = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("TasadeTraslado")> _
    Public Property TasadeTraslado() As Decimal
        Get
            Return Me._TasadeTraslado
        End Get
        Set(ByVal value As Decimal)
            Me._TasadeTraslado = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("Importe")> _
    Public Property Importe() As Decimal
        Get
            Return Me._Importe
        End Get
        Set(ByVal value As Decimal)
            Me._Importe = value
        End Set
    End Property
End Class
