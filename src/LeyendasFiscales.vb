' Holds a versioned set of legends for XmlSerializer. The version is written as the lowercase
' attribute version, defaulting to "1.0". Each item of Leyendas becomes a namespace-qualified
' Leyenda element with no wrapper, and a Nothing list writes none.
Imports System
Imports System.Collections.Generic
Imports System.Xml
Imports System.Xml.Serialization

<Serializable()> _
Public Class LeyendasFiscales

    Private _version As String = "1.0"

    Private _Leyendas As List(Of Leyenda)

    ''' <summary>
    ''' DataMemberAttribute matters only to data-contract serialization; the XML attribute name
    ''' comes from XmlAttribute.
    ''' </summary>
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

    <System.Xml.Serialization.XmlElementAttribute(ElementName:="Leyenda", Form:=Schema.XmlSchemaForm.Qualified)>
    Public Property Leyendas() As List(Of Leyenda)
        Get
            Return Me._Leyendas
        End Get
        Set(ByVal value As List(Of Leyenda))
            Me._Leyendas = value
        End Set
    End Property
End Class
