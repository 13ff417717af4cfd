' Models INE data for XmlSerializer as a three-level tree. INE carries version, process, committee
' and accounting-id attributes plus repeated Entidad elements. Each Entidad carries its key and
' scope plus repeated Contabilidad elements, and each Contabilidad carries a numeric
' IdContabilidad. Lists are never created by the classes and write nothing while Nothing, and the
' ID and Index properties exist only in memory.
Imports System
Imports System.Collections.Generic
Imports System.Xml
Imports System.Xml.Serialization

<Serializable()> _
Public Class INE


    ''' <summary>
    ''' Version defaults to "1.1"; the other string attributes start as Nothing and are left out
    ''' until set.
    ''' </summary>
    Private _Version As String = "1.1"
    Private _TipoProceso As String
    Private _TipoComite As String
    Private _IdContabilidad As String
    Private _Entidad As List(Of Entidad)

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("Version")> _
    Public Property Version() As String
        Get
            Return Me._Version
        End Get
        Set(ByVal value As String)
            Me._Version = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("TipoProceso")> _
    Public Property TipoProceso() As String
        Get
            Return Me._TipoProceso
        End Get
        Set(ByVal value As String)
            Me._TipoProceso = value
        End Set
    End Property

    ''' <summary>
    ''' The property is spelled Tipocomite, but XmlAttribute names the attribute TipoComite, so code
    ''' and XML use different casing for the same value.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("TipoComite")> _
    Public Property Tipocomite() As String
        Get
            Return Me._TipoComite
        End Get
        Set(ByVal value As String)
            Me._TipoComite = value
        End Set
    End Property

    ''' <summary>
    ''' At this level IdContabilidad is a string, written only when not Nothing, while
    ''' Contabilidad.IdContabilidad is an Integer.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property IdContabilidad() As String
        Get
            Return Me._IdContabilidad
        End Get
        Set(ByVal value As String)
            Me._IdContabilidad = value
        End Set
    End Property

    ''' <summary>
    ''' Each Entidad item is written as its own Entidad element directly under this one.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(ElementName:="Entidad")>
    Public Property Entidad() As List(Of Entidad)
        Get
            Return Me._Entidad
        End Get
        Set(ByVal value As List(Of Entidad))
            Me._Entidad = value
        End Set
    End Property

End Class

<Serializable()> _
Public Class Entidad


    Private _ClaveEntidad As String
    Private _Ambito As String
    ''' <summary>
    ''' Each item becomes a Contabilidad element nested inside this Entidad element.
    ''' </summary>
    Private _Contabilidad As List(Of Contabilidad)

    <XmlIgnore()>
    Public Property ID As String

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("ClaveEntidad")> _
    Public Property ClaveEntidad() As String
        Get
            Return Me._ClaveEntidad
        End Get
        Set(ByVal value As String)
            Me._ClaveEntidad = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("Ambito")> _
    Public Property Ambito() As String
        Get
            Return Me._Ambito
        End Get
        Set(ByVal value As String)
            Me._Ambito = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(ElementName:="Contabilidad")>
    Public Property Contabilidad() As List(Of Contabilidad)
        Get
            Return Me._Contabilidad
        End Get
        Set(ByVal value As List(Of Contabilidad))
            Me._Contabilidad = value
        End Set
    End Property
End Class

<Serializable()> _
Public Class Contabilidad

    ''' <summary>
    ''' Index is kept out of the XML and nothing here assigns it, so it stays 0 unless a caller sets
    ''' it.
    ''' </summary>
    Private _Index As Integer
    Private _IdContabilidad As Integer
    <XmlIgnore()>
    Public Property ID As String

    <XmlIgnore()>
    Public Property Index() As Integer
        Get
            Return Me._Index
        End Get
        Set(ByVal value As Integer)
            Me._Index = value
        End Set
    End Property

    ''' <summary>
    ''' As an Integer without a Specified flag, this attribute is always written, as 0 when never
    ''' set, and reading text that is not an integer fails.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(), _
    System.Xml.Serialization.XmlAttribute("IdContabilidad")> _
    Public Property IdContabilidad() As Integer
        Get
            Return Me._IdContabilidad
        End Get
        Set(ByVal value As Integer)
            Me._IdContabilidad = value
        End Set
    End Property
End Class
