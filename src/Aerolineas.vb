' Describes an airline charge block for XmlSerializer. Aerolineas writes Version and TUA as
' attributes and nests one OtrosCargos element. That element carries a TotalCargos attribute
' beside a flat run of Cargo elements, and each Cargo has CodigoCargo and Importe attributes.
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Serialization
<Serializable()>
Public Class Aerolineas

    <DataMember>
    <XmlAttribute("Version")>
    Public Property Version As String = "1.0"

    <DataMember>
    <XmlAttribute("TUA")>
    Public Property TUA As Decimal

    'Propiedad
    Public Property OtrosCargos As OtrosCargos

End Class

<Serializable()>
Public Class OtrosCargos

    'Campo
    Private _TotalCargos As Decimal
    Private _ListaCargos As List(Of Cargo)

    <DataMember>
    <XmlAttribute("TotalCargos")>
    Public Property TotalCargos As Decimal
        Get
            Return _TotalCargos
        End Get
        Set(ByVal value As Decimal)
            _TotalCargos = value
        End Set
    End Property

    ''' <summary>
    ''' XmlElement on a list writes each Cargo directly under OtrosCargos with no wrapper element; a
    ''' null list writes no Cargo at all.
    ''' </summary>
    <XmlElement(ElementName:="Cargo", Form:=Schema.XmlSchemaForm.Qualified)>
    Public Property ListaCargos() As List(Of Cargo)
        Get
            Return _ListaCargos
        End Get
        Set(ByVal value As List(Of Cargo))
            _ListaCargos = value
        End Set
    End Property
End Class

<Serializable()>
Public Class Cargo

    <XmlIgnore>
    Public Property ID As Integer

    <DataMember>
    <XmlAttribute("CodigoCargo")>
    Public Property CodigoCargo As String

    <DataMember>
    <XmlAttribute("Importe")>
    Public Property Importe As Decimal

End Class
